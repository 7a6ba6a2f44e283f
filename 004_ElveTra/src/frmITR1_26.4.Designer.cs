using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR1_26 : System.Windows.Forms.Form
    {
        internal virtual FarPoint.Win.Spread.FpSpread spr80U
        {
            get { return _spr80U; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80U_Advance);
                EventHandler eventHandler = new EventHandler(spr80U_Enter);
                EventHandler eventHandler1 = new EventHandler(spr80U_Leave);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(spr80U_MouseDown);
                var _with52 = _spr80U;
                if (_with52 != null)
                {
                    _with52.Advance -= advanceEventHandler;
                    _with52.Enter -= eventHandler;
                    _with52.Leave -= eventHandler1;
                    _with52.MouseDown -= mouseEventHandler;
                }
                _spr80U = value;
                _with52 = _spr80U;
                if (_with52 != null)
                {
                    _with52.Advance += advanceEventHandler;
                    _with52.Enter += eventHandler;
                    _with52.Leave += eventHandler1;
                    _with52.MouseDown += mouseEventHandler;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
        {
            get { return _spr80U_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _spr80U_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.ComboBox cboITRDueDate
        {
            get { return _cboITRDueDate; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _cboITRDueDate = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label466
        {
            get { return _Label466; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label466 = value;
            }
        }
        internal virtual System.Windows.Forms.CheckBox chkprintdate
        {
            get { return _chkprintdate; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _chkprintdate = value;
            }
        }
        internal virtual System.Windows.Forms.CheckBox ChkuploadITR
        {
            get { return _ChkuploadITR; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _ChkuploadITR = value;
            }
        }
        internal virtual System.Windows.Forms.CheckBox chkPDF
        {
            get { return _chkPDF; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _chkPDF = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label129
        {
            get { return _Label129; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label129 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtLTCG112A
        {
            get { return _txtLTCG112A; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                EventHandler eventHandler = new EventHandler(txtSalIncome_TextChanged);
                EventHandler eventHandler1 = new EventHandler(txtLTCG112A_TextChanged);
                var _with53 = _txtLTCG112A;
                if (_with53 != null)
                {
                    _with53.TextChanged -= eventHandler;
                    _with53.TextChanged -= eventHandler1;
                }
                _txtLTCG112A = value;
                _with53 = _txtLTCG112A;
                if (_with53 != null)
                {
                    _with53.TextChanged += eventHandler;
                    _with53.TextChanged += eventHandler1;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtCGCost
        {
            get { return _txtCGCost; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _txtCGCost = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtCGSale
        {
            get { return _txtCGSale; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _txtCGSale = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label61
        {
            get { return _Label61; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label61 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label99
        {
            get { return _Label99; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label99 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label128
        {
            get { return _Label128; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label128 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label193
        {
            get { return _Label193; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label193 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprHRACalculation
        {
            get { return _sprHRACalculation; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprHRACalculation_Change);
                var _with54 = _sprHRACalculation;
                if (_with54 != null)
                {
                    _with54.Change -= changeEventHandler;
                }
                _sprHRACalculation = value;
                _with54 = _sprHRACalculation;
                if (_with54 != null)
                {
                    _with54.Change += changeEventHandler;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprHRACalculation_Sheet1
        {
            get { return _sprHRACalculation_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _sprHRACalculation_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label212
        {
            get { return _Label212; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label212 = value;
            }
        }
        internal virtual System.Windows.Forms.TabPage TabPage10
        {
            get { return _TabPage10; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _TabPage10 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label208
        {
            get { return _Label208; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label208 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTot80EE
        {
            get { return _txtTot80EE; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _txtTot80EE = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label207
        {
            get { return _Label207; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label207 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTot80E
        {
            get { return _txtTot80E; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _txtTot80E = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label205
        {
            get { return _Label205; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label205 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label204
        {
            get { return _Label204; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label204 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprInt80EE
        {
            get { return _sprInt80EE; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprInt80EE_Advance);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(sprInt80EE_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprInt80EE_Change);
                EventHandler eventHandler = new EventHandler(sprInt80EE_Enter);
                EventHandler eventHandler1 = new EventHandler(sprInt80EE_Leave);
                var _with55 = _sprInt80EE;
                if (_with55 != null)
                {
                    _with55.Advance -= advanceEventHandler;
                    _with55.MouseDown -= mouseEventHandler;
                    _with55.Change -= changeEventHandler;
                    _with55.Enter -= eventHandler;
                    _with55.Leave -= eventHandler1;
                }
                _sprInt80EE = value;
                _with55 = _sprInt80EE;
                if (_with55 != null)
                {
                    _with55.Advance += advanceEventHandler;
                    _with55.MouseDown += mouseEventHandler;
                    _with55.Change += changeEventHandler;
                    _with55.Enter += eventHandler;
                    _with55.Leave += eventHandler1;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprInt80EE_Sheet1
        {
            get { return _sprInt80EE_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _sprInt80EE_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprInt80E
        {
            get { return _sprInt80E; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprInt80E_Advance);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(sprInt80E_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprInt80E_Change);
                EventHandler eventHandler = new EventHandler(sprInt80E_Enter);
                EventHandler eventHandler1 = new EventHandler(sprInt80E_Leave);
                var _with56 = _sprInt80E;
                if (_with56 != null)
                {
                    _with56.Advance -= advanceEventHandler;
                    _with56.MouseDown -= mouseEventHandler;
                    _with56.Change -= changeEventHandler;
                    _with56.Enter -= eventHandler;
                    _with56.Leave -= eventHandler1;
                }
                _sprInt80E = value;
                _with56 = _sprInt80E;
                if (_with56 != null)
                {
                    _with56.Advance += advanceEventHandler;
                    _with56.MouseDown += mouseEventHandler;
                    _with56.Change += changeEventHandler;
                    _with56.Enter += eventHandler;
                    _with56.Leave += eventHandler1;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprInt80E_Sheet1
        {
            get { return _sprInt80E_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _sprInt80E_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label209
        {
            get { return _Label209; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label209 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTot80EEB
        {
            get { return _txtTot80EEB; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _txtTot80EEB = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label206
        {
            get { return _Label206; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label206 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label203
        {
            get { return _Label203; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label203 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprInt80EEA
        {
            get { return _sprInt80EEA; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprInt80EEA_Advance);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(sprInt80EEA_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprInt80EEA_Change);
                EventHandler eventHandler = new EventHandler(sprInt80EEA_Enter);
                EventHandler eventHandler1 = new EventHandler(sprInt80EEA_Leave);
                var _with57 = _sprInt80EEA;
                if (_with57 != null)
                {
                    _with57.Advance -= advanceEventHandler;
                    _with57.MouseDown -= mouseEventHandler;
                    _with57.Change -= changeEventHandler;
                    _with57.Enter -= eventHandler;
                    _with57.Leave -= eventHandler1;
                }
                _sprInt80EEA = value;
                _with57 = _sprInt80EEA;
                if (_with57 != null)
                {
                    _with57.Advance += advanceEventHandler;
                    _with57.MouseDown += mouseEventHandler;
                    _with57.Change += changeEventHandler;
                    _with57.Enter += eventHandler;
                    _with57.Leave += eventHandler1;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprInt80EEA_Sheet1
        {
            get { return _sprInt80EEA_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _sprInt80EEA_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txt80EEAStampValue
        {
            get { return _txt80EEAStampValue; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _txt80EEAStampValue = value;
            }
        }
        internal virtual System.Windows.Forms.Label lbl80EEA
        {
            get { return _lbl80EEA; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _lbl80EEA = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label202
        {
            get { return _Label202; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label202 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTot80EEA
        {
            get { return _txtTot80EEA; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _txtTot80EEA = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprInt80EEB
        {
            get { return _sprInt80EEB; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprInt80EEB_Advance);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(sprInt80EEB_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprInt80EEB_Change);
                EventHandler eventHandler = new EventHandler(sprInt80EEB_Enter);
                EventHandler eventHandler1 = new EventHandler(sprInt80EEB_Leave);
                var _with58 = _sprInt80EEB;
                if (_with58 != null)
                {
                    _with58.Advance -= advanceEventHandler;
                    _with58.MouseDown -= mouseEventHandler;
                    _with58.Change -= changeEventHandler;
                    _with58.Enter -= eventHandler;
                    _with58.Leave -= eventHandler1;
                }
                _sprInt80EEB = value;
                _with58 = _sprInt80EEB;
                if (_with58 != null)
                {
                    _with58.Advance += advanceEventHandler;
                    _with58.MouseDown += mouseEventHandler;
                    _with58.Change += changeEventHandler;
                    _with58.Enter += eventHandler;
                    _with58.Leave += eventHandler1;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprInt80EEB_Sheet1
        {
            get { return _sprInt80EEB_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _sprInt80EEB_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns2a
        {
            get { return _spr80DHealthIns2a; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80DHealthIns2a_Advance);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(spr80DHealthIns2a_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80DHealthIns2a_Change);
                var _with59 = _spr80DHealthIns2a;
                if (_with59 != null)
                {
                    _with59.Advance -= advanceEventHandler;
                    _with59.MouseDown -= mouseEventHandler;
                    _with59.Change -= changeEventHandler;
                }
                _spr80DHealthIns2a = value;
                _with59 = _spr80DHealthIns2a;
                if (_with59 != null)
                {
                    _with59.Advance += advanceEventHandler;
                    _with59.MouseDown += mouseEventHandler;
                    _with59.Change += changeEventHandler;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2a_Sheet1
        {
            get { return _spr80DHealthIns2a_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _spr80DHealthIns2a_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns1a
        {
            get { return _spr80DHealthIns1a; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80DHealthIns1a_Advance);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(spr80DHealthIns1a_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80DHealthIns1a_Change);
                var _with60 = _spr80DHealthIns1a;
                if (_with60 != null)
                {
                    _with60.Advance -= advanceEventHandler;
                    _with60.MouseDown -= mouseEventHandler;
                    _with60.Change -= changeEventHandler;
                }
                _spr80DHealthIns1a = value;
                _with60 = _spr80DHealthIns1a;
                if (_with60 != null)
                {
                    _with60.Advance += advanceEventHandler;
                    _with60.MouseDown += mouseEventHandler;
                    _with60.Change += changeEventHandler;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1a_Sheet1
        {
            get { return _spr80DHealthIns1a_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _spr80DHealthIns1a_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label130
        {
            get { return _Label130; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _Label130 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns1b
        {
            get { return _spr80DHealthIns1b; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80DHealthIns1b_Advance);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(spr80DHealthIns1b_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80DHealthIns1b_Change);
                var _with61 = _spr80DHealthIns1b;
                if (_with61 != null)
                {
                    _with61.Advance -= advanceEventHandler;
                    _with61.MouseDown -= mouseEventHandler;
                    _with61.Change -= changeEventHandler;
                }
                _spr80DHealthIns1b = value;
                _with61 = _spr80DHealthIns1b;
                if (_with61 != null)
                {
                    _with61.Advance += advanceEventHandler;
                    _with61.MouseDown += mouseEventHandler;
                    _with61.Change += changeEventHandler;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1b_Sheet1
        {
            get { return _spr80DHealthIns1b_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                _spr80DHealthIns1b_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns2b
        {
            get { return _spr80DHealthIns2b; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)] set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80DHealthIns2b_Advance);
                MouseEventHandler mouseEventHandler = new MouseEventHandler(spr80DHealthIns2b_MouseDown);
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80DHealthIns2b_Change);
                var _with62 = _spr80DHealthIns2b;
                if (_with62 != null)
                {
                    _with62.Advance -= advanceEventHandler;
                    _with62.MouseDown -= mouseEventHandler;
                    _with62.Change -= changeEventHandler;
                }
                _spr80DHealthIns2b = value;
                _with62 = _spr80DHealthIns2b;
                if (_with62 != null)
                {
                    _with62.Advance += advanceEventHandler;
                    _with62.MouseDown += mouseEventHandler;
                    _with62.Change += changeEventHandler;
                }
            }
        }
    }
}
