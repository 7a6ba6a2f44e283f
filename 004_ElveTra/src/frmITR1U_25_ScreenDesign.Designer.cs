using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR1U_25 : System.Windows.Forms.Form
    {

        internal virtual FarPoint.Win.Spread.SheetView sprHRACalculation_Sheet1
        {
            get
            {
                return _sprHRACalculation_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprHRACalculation_Sheet1 = value;
            }
        }

        internal virtual Label Label212
        {
            get
            {
                return _Label212;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label212 = value;
            }
        }

        internal virtual Label Label210
        {
            get
            {
                return _Label210;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label210 = value;
            }
        }

        internal virtual TextBox txttotHPInt
        {
            get
            {
                return _txttotHPInt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txttotHPInt = value;
            }
        }

        internal virtual Label Label211
        {
            get
            {
                return _Label211;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label211 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprHPInterest
        {
            get
            {
                return _sprHPInterest;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler changeEventHandler = sprHPInterest_Change;
                AdvanceEventHandler advanceEventHandler = sprHPInterest_Advance;
                MouseEventHandler mouseEventHandler = sprHPInterest_MouseDown;
                if (_sprHPInterest != null)
                {
                    _sprHPInterest.Change -= changeEventHandler;
                    _sprHPInterest.Advance -= advanceEventHandler;
                    _sprHPInterest.MouseDown -= mouseEventHandler;
                }

                _sprHPInterest = value;
                if (_sprHPInterest != null)
                {
                    _sprHPInterest.Change += changeEventHandler;
                    _sprHPInterest.Advance += advanceEventHandler;
                    _sprHPInterest.MouseDown += mouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
        {
            get
            {
                return _sprHPInterest_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprHPInterest_Sheet1 = value;
            }
        }

        internal virtual TabPage TabPage10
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

        internal virtual Label Label208
        {
            get
            {
                return _Label208;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label208 = value;
            }
        }

        internal virtual TextBox txtTot80EE
        {
            get
            {
                return _txtTot80EE;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80EE = value;
            }
        }

        internal virtual Label Label207
        {
            get
            {
                return _Label207;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label207 = value;
            }
        }

        internal virtual TextBox txtTot80E
        {
            get
            {
                return _txtTot80E;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80E = value;
            }
        }

        internal virtual Label Label205
        {
            get
            {
                return _Label205;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label205 = value;
            }
        }

        internal virtual Label Label204
        {
            get
            {
                return _Label204;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label204 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprInt80EE
        {
            get
            {
                return _sprInt80EE;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceEventHandler = sprInt80EE_Advance;
                MouseEventHandler mouseEventHandler = sprInt80EE_MouseDown;
                ChangeEventHandler changeEventHandler = sprInt80EE_Change;
                EventHandler eventHandler = sprInt80EE_Enter;
                EventHandler eventHandler1 = sprInt80EE_Leave;
                if (_sprInt80EE != null)
                {
                    _sprInt80EE.Advance -= advanceEventHandler;
                    _sprInt80EE.MouseDown -= mouseEventHandler;
                    _sprInt80EE.Change -= changeEventHandler;
                    _sprInt80EE.Enter -= eventHandler;
                    _sprInt80EE.Leave -= eventHandler1;
                }

                _sprInt80EE = value;
                if (_sprInt80EE != null)
                {
                    _sprInt80EE.Advance += advanceEventHandler;
                    _sprInt80EE.MouseDown += mouseEventHandler;
                    _sprInt80EE.Change += changeEventHandler;
                    _sprInt80EE.Enter += eventHandler;
                    _sprInt80EE.Leave += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprInt80EE_Sheet1
        {
            get
            {
                return _sprInt80EE_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprInt80EE_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprInt80E
        {
            get
            {
                return _sprInt80E;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceEventHandler = sprInt80E_Advance;
                MouseEventHandler mouseEventHandler = sprInt80E_MouseDown;
                ChangeEventHandler changeEventHandler = sprInt80E_Change;
                EventHandler eventHandler = sprInt80E_Enter;
                EventHandler eventHandler1 = sprInt80E_Leave;
                if (_sprInt80E != null)
                {
                    _sprInt80E.Advance -= advanceEventHandler;
                    _sprInt80E.MouseDown -= mouseEventHandler;
                    _sprInt80E.Change -= changeEventHandler;
                    _sprInt80E.Enter -= eventHandler;
                    _sprInt80E.Leave -= eventHandler1;
                }

                _sprInt80E = value;
                if (_sprInt80E != null)
                {
                    _sprInt80E.Advance += advanceEventHandler;
                    _sprInt80E.MouseDown += mouseEventHandler;
                    _sprInt80E.Change += changeEventHandler;
                    _sprInt80E.Enter += eventHandler;
                    _sprInt80E.Leave += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprInt80E_Sheet1
        {
            get
            {
                return _sprInt80E_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprInt80E_Sheet1 = value;
            }
        }

        internal virtual Label Label209
        {
            get
            {
                return _Label209;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label209 = value;
            }
        }

        internal virtual TextBox txtTot80EEB
        {
            get
            {
                return _txtTot80EEB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80EEB = value;
            }
        }

        internal virtual Label Label206
        {
            get
            {
                return _Label206;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label206 = value;
            }
        }

        internal virtual Label Label203
        {
            get
            {
                return _Label203;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label203 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprInt80EEA
        {
            get
            {
                return _sprInt80EEA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceEventHandler = sprInt80EEA_Advance;
                MouseEventHandler mouseEventHandler = sprInt80EEA_MouseDown;
                ChangeEventHandler changeEventHandler = sprInt80EEA_Change;
                EventHandler eventHandler = sprInt80EEA_Enter;
                EventHandler eventHandler1 = sprInt80EEA_Leave;
                if (_sprInt80EEA != null)
                {
                    _sprInt80EEA.Advance -= advanceEventHandler;
                    _sprInt80EEA.MouseDown -= mouseEventHandler;
                    _sprInt80EEA.Change -= changeEventHandler;
                    _sprInt80EEA.Enter -= eventHandler;
                    _sprInt80EEA.Leave -= eventHandler1;
                }

                _sprInt80EEA = value;
                if (_sprInt80EEA != null)
                {
                    _sprInt80EEA.Advance += advanceEventHandler;
                    _sprInt80EEA.MouseDown += mouseEventHandler;
                    _sprInt80EEA.Change += changeEventHandler;
                    _sprInt80EEA.Enter += eventHandler;
                    _sprInt80EEA.Leave += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprInt80EEA_Sheet1
        {
            get
            {
                return _sprInt80EEA_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprInt80EEA_Sheet1 = value;
            }
        }

        internal virtual TextBox txt80EEAStampValue
        {
            get
            {
                return _txt80EEAStampValue;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80EEAStampValue = value;
            }
        }

        internal virtual Label lbl80EEA
        {
            get
            {
                return _lbl80EEA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lbl80EEA = value;
            }
        }

        internal virtual Label Label202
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

        internal virtual TextBox txtTot80EEA
        {
            get
            {
                return _txtTot80EEA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80EEA = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprInt80EEB
        {
            get
            {
                return _sprInt80EEB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceEventHandler = sprInt80EEB_Advance;
                MouseEventHandler mouseEventHandler = sprInt80EEB_MouseDown;
                ChangeEventHandler changeEventHandler = sprInt80EEB_Change;
                EventHandler eventHandler = sprInt80EEB_Enter;
                EventHandler eventHandler1 = sprInt80EEB_Leave;
                if (_sprInt80EEB != null)
                {
                    _sprInt80EEB.Advance -= advanceEventHandler;
                    _sprInt80EEB.MouseDown -= mouseEventHandler;
                    _sprInt80EEB.Change -= changeEventHandler;
                    _sprInt80EEB.Enter -= eventHandler;
                    _sprInt80EEB.Leave -= eventHandler1;
                }

                _sprInt80EEB = value;
                if (_sprInt80EEB != null)
                {
                    _sprInt80EEB.Advance += advanceEventHandler;
                    _sprInt80EEB.MouseDown += mouseEventHandler;
                    _sprInt80EEB.Change += changeEventHandler;
                    _sprInt80EEB.Enter += eventHandler;
                    _sprInt80EEB.Leave += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprInt80EEB_Sheet1
        {
            get
            {
                return _sprInt80EEB_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprInt80EEB_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns2a
        {
            get
            {
                return _spr80DHealthIns2a;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceEventHandler = spr80DHealthIns2a_Advance;
                MouseEventHandler mouseEventHandler = spr80DHealthIns2a_MouseDown;
                ChangeEventHandler changeEventHandler = spr80DHealthIns2a_Change;
                if (_spr80DHealthIns2a != null)
                {
                    _spr80DHealthIns2a.Advance -= advanceEventHandler;
                    _spr80DHealthIns2a.MouseDown -= mouseEventHandler;
                    _spr80DHealthIns2a.Change -= changeEventHandler;
                }

                _spr80DHealthIns2a = value;
                if (_spr80DHealthIns2a != null)
                {
                    _spr80DHealthIns2a.Advance += advanceEventHandler;
                    _spr80DHealthIns2a.MouseDown += mouseEventHandler;
                    _spr80DHealthIns2a.Change += changeEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2a_Sheet1
        {
            get
            {
                return _spr80DHealthIns2a_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80DHealthIns2a_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns1a
        {
            get
            {
                return _spr80DHealthIns1a;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceEventHandler = spr80DHealthIns1a_Advance;
                MouseEventHandler mouseEventHandler = spr80DHealthIns1a_MouseDown;
                ChangeEventHandler changeEventHandler = spr80DHealthIns1a_Change;
                if (_spr80DHealthIns1a != null)
                {
                    _spr80DHealthIns1a.Advance -= advanceEventHandler;
                    _spr80DHealthIns1a.MouseDown -= mouseEventHandler;
                    _spr80DHealthIns1a.Change -= changeEventHandler;
                }

                _spr80DHealthIns1a = value;
                if (_spr80DHealthIns1a != null)
                {
                    _spr80DHealthIns1a.Advance += advanceEventHandler;
                    _spr80DHealthIns1a.MouseDown += mouseEventHandler;
                    _spr80DHealthIns1a.Change += changeEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1a_Sheet1
        {
            get
            {
                return _spr80DHealthIns1a_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80DHealthIns1a_Sheet1 = value;
            }
        }

        internal virtual Label Label130
        {
            get
            {
                return _Label130;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label130 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns1b
        {
            get
            {
                return _spr80DHealthIns1b;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceEventHandler = spr80DHealthIns1b_Advance;
                MouseEventHandler mouseEventHandler = spr80DHealthIns1b_MouseDown;
                ChangeEventHandler changeEventHandler = spr80DHealthIns1b_Change;
                if (_spr80DHealthIns1b != null)
                {
                    _spr80DHealthIns1b.Advance -= advanceEventHandler;
                    _spr80DHealthIns1b.MouseDown -= mouseEventHandler;
                    _spr80DHealthIns1b.Change -= changeEventHandler;
                }

                _spr80DHealthIns1b = value;
                if (_spr80DHealthIns1b != null)
                {
                    _spr80DHealthIns1b.Advance += advanceEventHandler;
                    _spr80DHealthIns1b.MouseDown += mouseEventHandler;
                    _spr80DHealthIns1b.Change += changeEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1b_Sheet1
        {
            get
            {
                return _spr80DHealthIns1b_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80DHealthIns1b_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns2b
        {
            get
            {
                return _spr80DHealthIns2b;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceEventHandler = spr80DHealthIns2b_Advance;
                MouseEventHandler mouseEventHandler = spr80DHealthIns2b_MouseDown;
                ChangeEventHandler changeEventHandler = spr80DHealthIns2b_Change;
                if (_spr80DHealthIns2b != null)
                {
                    _spr80DHealthIns2b.Advance -= advanceEventHandler;
                    _spr80DHealthIns2b.MouseDown -= mouseEventHandler;
                    _spr80DHealthIns2b.Change -= changeEventHandler;
                }

                _spr80DHealthIns2b = value;
                if (_spr80DHealthIns2b != null)
                {
                    _spr80DHealthIns2b.Advance += advanceEventHandler;
                    _spr80DHealthIns2b.MouseDown += mouseEventHandler;
                    _spr80DHealthIns2b.Change += changeEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2b_Sheet1
        {
            get
            {
                return _spr80DHealthIns2b_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80DHealthIns2b_Sheet1 = value;
            }
        }

        internal virtual TextBox txtTot80C
        {
            get
            {
                return _txtTot80C;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80C = value;
            }
        }

        internal virtual Label Label131
        {
            get
            {
                return _Label131;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label131 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80CDetails
        {
            get
            {
                return _spr80CDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceEventHandler = spr80CDetails_Advance;
                ChangeEventHandler changeEventHandler = spr80CDetails_Change;
                MouseEventHandler mouseEventHandler = spr80CDetails_MouseDown;
                if (_spr80CDetails != null)
                {
                    _spr80CDetails.Advance -= advanceEventHandler;
                    _spr80CDetails.Change -= changeEventHandler;
                    _spr80CDetails.MouseDown -= mouseEventHandler;
                }

                _spr80CDetails = value;
                if (_spr80CDetails != null)
                {
                    _spr80CDetails.Advance += advanceEventHandler;
                    _spr80CDetails.Change += changeEventHandler;
                    _spr80CDetails.MouseDown += mouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80CDetails_Sheet1
        {
            get
            {
                return _spr80CDetails_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80CDetails_Sheet1 = value;
            }
        }

        internal virtual TextBox txtGrossTotalIncomeinLTCG112a
        {
            get
            {
                return _txtGrossTotalIncomeinLTCG112a;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtGrossTotalIncomeinLTCG112a_TextChanged;
                if (_txtGrossTotalIncomeinLTCG112a != null)
                {
                    _txtGrossTotalIncomeinLTCG112a.TextChanged -= eventHandler;
                }

                _txtGrossTotalIncomeinLTCG112a = value;
                if (_txtGrossTotalIncomeinLTCG112a != null)
                {
                    _txtGrossTotalIncomeinLTCG112a.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label132
        {
            get
            {
                return _Label132;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label132 = value;
            }
        }

        internal virtual TabPage TabPage11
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

        internal virtual TabPage TabPage12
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
    }
}
