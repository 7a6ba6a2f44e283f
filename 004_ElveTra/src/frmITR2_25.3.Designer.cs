using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtInterestIncome
        {
            get
            {
                return _txtInterestIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtDividendsIncome_TextChanged;
                if (_txtInterestIncome != null)
                {
                    _txtInterestIncome.TextChanged -= obj;
                }

                _txtInterestIncome = value;
                if (_txtInterestIncome != null)
                {
                    _txtInterestIncome.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txtDividendOthThan22e
        {
            get
            {
                return _txtDividendOthThan22e;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtDividend22e_TextChanged;
                if (_txtDividendOthThan22e != null)
                {
                    _txtDividendOthThan22e.TextChanged -= obj;
                }

                _txtDividendOthThan22e = value;
                if (_txtDividendOthThan22e != null)
                {
                    _txtDividendOthThan22e.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txtOtherGrossIncome
        {
            get
            {
                return _txtOtherGrossIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtOtherGrossIncome_TextChanged;
                if (_txtOtherGrossIncome != null)
                {
                    _txtOtherGrossIncome.TextChanged -= obj;
                }

                _txtOtherGrossIncome = value;
                if (_txtOtherGrossIncome != null)
                {
                    _txtOtherGrossIncome.TextChanged += obj;
                }
            }
        }

        internal virtual FpSpread sprCurrYearSetoff
        {
            get
            {
                return _sprCurrYearSetoff;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler obj = sprCurrYearSetoff_Change;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change -= obj;
                }

                _sprCurrYearSetoff = value;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change += obj;
                }
            }
        }

        internal virtual SheetView sprCurrYearSetoff_Sheet1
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

        internal virtual FpSpread sprSetoffBfLosses
        {
            get
            {
                return _sprSetoffBfLosses;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler obj = sprSetoffBfLosses_Change;
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change -= obj;
                }

                _sprSetoffBfLosses = value;
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change += obj;
                }
            }
        }

        internal virtual SheetView sprSetoffBfLosses_Sheet1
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

        internal virtual TextBox txtTotalDeduction
        {
            get
            {
                return _txtTotalDeduction;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeduction = value;
            }
        }

        internal virtual FpSpread sprBfCfLosses
        {
            get
            {
                return _sprBfCfLosses;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler obj = sprBfCfLosses_Change;
                if (_sprBfCfLosses != null)
                {
                    _sprBfCfLosses.Change -= obj;
                }

                _sprBfCfLosses = value;
                if (_sprBfCfLosses != null)
                {
                    _sprBfCfLosses.Change += obj;
                }
            }
        }

        internal virtual SheetView sprBfCfLosses_Sheet1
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

        internal virtual FpSpread spr80GB
        {
            get
            {
                return _spr80GB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler obj = spr80GB_Advance;
                MouseEventHandler obj2 = spr80GB_MouseDown;
                ChangeEventHandler obj3 = spr80GB_Change;
                EditorNotifyEventHandler obj4 = spr80GB_EditChange;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance -= obj;
                    ((Control)_spr80GB).MouseDown -= obj2;
                    _spr80GB.Change -= obj3;
                    _spr80GB.EditChange -= obj4;
                }

                _spr80GB = value;
                if (_spr80GB != null)
                {
                    _spr80GB.Advance += obj;
                    ((Control)_spr80GB).MouseDown += obj2;
                    _spr80GB.Change += obj3;
                    _spr80GB.EditChange += obj4;
                }
            }
        }

        internal virtual SheetView spr80GB_Sheet1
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

        internal virtual FpSpread spr80GA
        {
            get
            {
                return _spr80GA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler obj = spr80GA_Advance;
                CellClickEventHandler obj2 = spr80GA_CellClick;
                MouseEventHandler obj3 = spr80GA_MouseDown;
                ChangeEventHandler obj4 = spr80GA_Change;
                EditorNotifyEventHandler obj5 = spr80GA_EditChange;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance -= obj;
                    _spr80GA.CellClick -= obj2;
                    ((Control)_spr80GA).MouseDown -= obj3;
                    _spr80GA.Change -= obj4;
                    _spr80GA.EditChange -= obj5;
                }

                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance += obj;
                    _spr80GA.CellClick += obj2;
                    ((Control)_spr80GA).MouseDown += obj3;
                    _spr80GA.Change += obj4;
                    _spr80GA.EditChange += obj5;
                }
            }
        }

        internal virtual SheetView spr80GA_Sheet1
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

        internal virtual Label Label185
        {
            get
            {
                return _Label185;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label185 = value;
            }
        }

        internal virtual Label Label184
        {
            get
            {
                return _Label184;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label184 = value;
            }
        }

        internal virtual Label Label183
        {
            get
            {
                return _Label183;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label183 = value;
            }
        }

        internal virtual Label Label182
        {
            get
            {
                return _Label182;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label182 = value;
            }
        }

        internal virtual Label Label181
        {
            get
            {
                return _Label181;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label181 = value;
            }
        }

        internal virtual FpSpread spr80GD
        {
            get
            {
                return _spr80GD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler obj = spr80GD_Advance;
                PaintEventHandler obj2 = spr80GD_Paint;
                MouseEventHandler obj3 = spr80GD_MouseDown;
                ChangeEventHandler obj4 = spr80GD_Change;
                EditorNotifyEventHandler obj5 = spr80GD_EditChange;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance -= obj;
                    ((Control)_spr80GD).Paint -= obj2;
                    ((Control)_spr80GD).MouseDown -= obj3;
                    _spr80GD.Change -= obj4;
                    _spr80GD.EditChange -= obj5;
                }

                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance += obj;
                    ((Control)_spr80GD).Paint += obj2;
                    ((Control)_spr80GD).MouseDown += obj3;
                    _spr80GD.Change += obj4;
                    _spr80GD.EditChange += obj5;
                }
            }
        }

        internal virtual SheetView spr80GD_Sheet1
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

        internal virtual FpSpread spr80GC
        {
            get
            {
                return _spr80GC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler obj = spr80GC_Advance;
                PaintEventHandler obj2 = spr80GC_Paint;
                MouseEventHandler obj3 = spr80GC_MouseDown;
                ChangeEventHandler obj4 = spr80GC_Change;
                EditorNotifyEventHandler obj5 = spr80GC_EditChange;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance -= obj;
                    ((Control)_spr80GC).Paint -= obj2;
                    ((Control)_spr80GC).MouseDown -= obj3;
                    _spr80GC.Change -= obj4;
                    _spr80GC.EditChange -= obj5;
                }

                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance += obj;
                    ((Control)_spr80GC).Paint += obj2;
                    ((Control)_spr80GC).MouseDown += obj3;
                    _spr80GC.Change += obj4;
                    _spr80GC.EditChange += obj5;
                }
            }
        }

        internal virtual SheetView spr80GC_Sheet1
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

        internal virtual TextBox txtTotalDonations
        {
            get
            {
                return _txtTotalDonations;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtTotalDonations_TextChanged;
                if (_txtTotalDonations != null)
                {
                    _txtTotalDonations.TextChanged -= obj;
                }

                _txtTotalDonations = value;
                if (_txtTotalDonations != null)
                {
                    _txtTotalDonations.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txtAmtDonationD
        {
            get
            {
                return _txtAmtDonationD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged -= obj;
                }

                _txtAmtDonationD = value;
                if (_txtAmtDonationD != null)
                {
                    _txtAmtDonationD.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txtAmtDonationC
        {
            get
            {
                return _txtAmtDonationC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged -= obj;
                }

                _txtAmtDonationC = value;
                if (_txtAmtDonationC != null)
                {
                    _txtAmtDonationC.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txtAmtDonationB
        {
            get
            {
                return _txtAmtDonationB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged -= obj;
                }

                _txtAmtDonationB = value;
                if (_txtAmtDonationB != null)
                {
                    _txtAmtDonationB.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txtAmtDonationA
        {
            get
            {
                return _txtAmtDonationA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAmtDonationA_TextChanged;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged -= obj;
                }

                _txtAmtDonationA = value;
                if (_txtAmtDonationA != null)
                {
                    _txtAmtDonationA.TextChanged += obj;
                }
            }
        }

        internal virtual FpSpread sprMinorIncome
        {
            get
            {
                return _sprMinorIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler obj = sprMinorIncome_Advance;
                MouseEventHandler obj2 = sprMinorIncome_MouseDown;
                if (_sprMinorIncome != null)
                {
                    _sprMinorIncome.Advance -= obj;
                    ((Control)_sprMinorIncome).MouseDown -= obj2;
                }

                _sprMinorIncome = value;
                if (_sprMinorIncome != null)
                {
                    _sprMinorIncome.Advance += obj;
                    ((Control)_sprMinorIncome).MouseDown += obj2;
                }
            }
        }

        internal virtual SheetView sprMinorIncome_Sheet1
        {
            get
            {
                return _sprMinorIncome_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprMinorIncome_Sheet1 = value;
            }
        }

        internal virtual Label Label194
        {
            get
            {
                return _Label194;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label194 = value;
            }
        }

        internal virtual Label Label193
        {
            get
            {
                return _Label193;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label193 = value;
            }
        }

        internal virtual Label Label186
        {
            get
            {
                return _Label186;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label186 = value;
            }
        }

        internal virtual TextBox txtOtherExemptIncome
        {
            get
            {
                return _txtOtherExemptIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtGrossAgri_TextChanged;
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged -= obj;
                }

                _txtOtherExemptIncome = value;
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged += obj;
                }
            }
        }

        internal virtual TextBox txtGrossAgri
        {
            get
            {
                return _txtGrossAgri;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtGrossAgri_TextChanged;
                EventHandler obj2 = txtGrossAgri_TextChanged;
                if (_txtGrossAgri != null)
                {
                    _txtGrossAgri.TextChanged -= obj;
                    _txtGrossAgri.TextChanged -= obj2;
                }

                _txtGrossAgri = value;
                if (_txtGrossAgri != null)
                {
                    _txtGrossAgri.TextChanged += obj;
                    _txtGrossAgri.TextChanged += obj2;
                }
            }
        }

        internal virtual TextBox txtInterestExmptIncome
        {
            get
            {
                return _txtInterestExmptIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtGrossAgri_TextChanged;
                if (_txtInterestExmptIncome != null)
                {
                    _txtInterestExmptIncome.TextChanged -= obj;
                }

                _txtInterestExmptIncome = value;
                if (_txtInterestExmptIncome != null)
                {
                    _txtInterestExmptIncome.TextChanged += obj;
                }
            }
        }

        internal virtual FpSpread sprTDS16
        {
            get
            {
                return _sprTDS16;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler obj = sprTDS16_Advance;
                ChangeEventHandler obj2 = sprTDS16_Change;
                MouseEventHandler obj3 = sprTDS16_MouseDown;
                EventHandler obj4 = sprTDS16_Enter;
                EventHandler obj5 = sprTDS16_Leave;
                if (_sprTDS16 != null)
                {
                    _sprTDS16.Advance -= obj;
                    _sprTDS16.Change -= obj2;
                    ((Control)_sprTDS16).MouseDown -= obj3;
                    ((Control)_sprTDS16).Enter -= obj4;
                    ((Control)_sprTDS16).Leave -= obj5;
                }

                _sprTDS16 = value;
                if (_sprTDS16 != null)
                {
                    _sprTDS16.Advance += obj;
                    _sprTDS16.Change += obj2;
                    ((Control)_sprTDS16).MouseDown += obj3;
                    ((Control)_sprTDS16).Enter += obj4;
                    ((Control)_sprTDS16).Leave += obj5;
                }
            }
        }

        internal virtual SheetView sprTDS16_Sheet1
        {
            get
            {
                return _sprTDS16_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16_Sheet1 = value;
            }
        }

        internal virtual FpSpread sprAdvanceTax
        {
            get
            {
                return _sprAdvanceTax;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler obj = sprAdvanceTax_Advance;
                ChangeEventHandler obj2 = sprAdvanceTax_Change;
                MouseEventHandler obj3 = sprAdvanceTax_MouseDown;
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance -= obj;
                    _sprAdvanceTax.Change -= obj2;
                    ((Control)_sprAdvanceTax).MouseDown -= obj3;
                }

                _sprAdvanceTax = value;
                if (_sprAdvanceTax != null)
                {
                    _sprAdvanceTax.Advance += obj;
                    _sprAdvanceTax.Change += obj2;
                    ((Control)_sprAdvanceTax).MouseDown += obj3;
                }
            }
        }

        internal virtual SheetView sprAdvanceTax_Sheet1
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

        internal virtual TextBox txtTotalTDS16
        {
            get
            {
                return _txtTotalTDS16;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtTotalTDS16_TextChanged;
                if (_txtTotalTDS16 != null)
                {
                    _txtTotalTDS16.TextChanged -= obj;
                }

                _txtTotalTDS16 = value;
                if (_txtTotalTDS16 != null)
                {
                    _txtTotalTDS16.TextChanged += obj;
                }
            }
        }

        internal virtual Label Label195
        {
            get
            {
                return _Label195;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label195 = value;
            }
        }
    }
}
