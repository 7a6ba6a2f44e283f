using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using ElveTra.My;

namespace ElveTra
{
	 public partial class frmITR6_24 : System.Windows.Forms.Form
	{
        internal virtual TextBox txTownedPropertyValue
		{
			get
			{
				 return _txTownedPropertyValue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txTownedPropertyValue = value;
			}
		}
		internal virtual Label Label65
		{
			get
			{
				 return _Label65;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label65 = value;
			}
		}
		internal virtual Button cmdDetailsOfCoOwner
		{
			get
			{
				 return _cmdDetailsOfCoOwner;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = cmdDetailsOfCoOwner_Click;
				Button button = _cmdDetailsOfCoOwner;
				if (button != null)
				{
					button.Click -= obj;
				}
				_cmdDetailsOfCoOwner = value;
				button = _cmdDetailsOfCoOwner;
				if (button != null)
				{
					button.Click += obj;
				}
			}
		}
		internal virtual Label Label137
		{
			get
			{
				 return _Label137;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label137 = value;
			}
		}
		internal virtual Label Label138
		{
			get
			{
				 return _Label138;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label138 = value;
			}
		}
		internal virtual Label Label140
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
		internal virtual TextBox txtRentEarlierYear
		{
			get
			{
				 return _txtRentEarlierYear;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtTotalHousePropIncome_TextChanged;
				TextBox textBox = _txtRentEarlierYear;
                if ((object)textBox != null)
                {
                    textBox.TextChanged -= obj;
                }
                _txtRentEarlierYear = value;
                textBox = _txtRentEarlierYear;
                if ((object)textBox != null)
                {
                    textBox.TextChanged += obj;
                }
            }
        }
		internal virtual TextBox txtHousePropIncome
		{
			get
			{
				 return _txtHousePropIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                EventHandler obj = txtHousePropIncome_TextChanged;
				TextBox textBox = _txtHousePropIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtHousePropIncome = value;
				textBox = _txtHousePropIncome;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}
		internal virtual TextBox txtTotalInterestPayable
		{
			get
			{
				 return _txtTotalInterestPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                _txtTotalInterestPayable = value;
			}
		}
		internal virtual TextBox txtTotalAnnualLetableValue
		{
			get
			{
				 return _txtTotalAnnualLetableValue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                _txtTotalAnnualLetableValue = value;
			}
		}
		internal virtual TextBox txtTotal30Perct
		{
			get
			{
				 return _txtTotal30Perct;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                _txtTotal30Perct = value;
			}
		}
		internal virtual TextBox txtRentUnrealised
		{
			get
			{
				 return _txtRentUnrealised;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                _txtRentUnrealised = value;
			}
		}
		internal virtual TextBox txtTotalBalance
		{
			get
			{
				 return _txtTotalBalance;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                _txtTotalBalance = value;
			}
		}
		internal virtual TextBox txtTaxesPaidToLA
		{
			get
			{
				 return _txtTaxesPaidToLA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                _txtTaxesPaidToLA = value;
			}
		}
		internal virtual TextBox txtTotalHousePropIncome
		{
			get
			{
				 return _txtTotalHousePropIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtTotalHousePropIncome_TextChanged;
				TextBox textBox = _txtTotalHousePropIncome;
				if ((object)textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtTotalHousePropIncome = value;
				textBox = _txtTotalHousePropIncome;
				if ((object)textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}
		internal virtual TextBox txtTotalBPlusC
		{
			get
			{
				 return _txtTotalBPlusC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                _txtTotalBPlusC = value;
			}
		}
		internal virtual TextBox txtTotalHPIncome
		{
			get
			{
				 return _txtTotalHPIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                _txtTotalHPIncome = value;
			}
		}
		internal virtual TabPage TabPage8
		{
			get
			{
				 return _TabPage8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                _TabPage8 = value;
			}
		}
		internal virtual TextBox txtNetTotalFromBP
		{
			get
			{
				 return _txtNetTotalFromBP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                _txtNetTotalFromBP = value;
			}
		}
		internal virtual Label Label270
		{
			get
			{
				 return _Label270;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                _Label270 = value;
			}
		} 
        
        internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
        {
            get
            {
                return _sprBPSetOff;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj =  sprBPSetOff_Change;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprBPSetOff;
                if ((object)fpSpread != null)
                {
                    fpSpread.Change -= obj;
                }
                _sprBPSetOff = value;
                fpSpread = _sprBPSetOff;
                if ((object)fpSpread != null)
                {
                    fpSpread.Change += obj;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
        {
            get
            {
                return _sprBPSetOff_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBPSetOff_Sheet1 = value;
            }
        }
        internal virtual Label Label179
		{
			get
			{
				 return _Label179;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label179 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
		{
			get
			{
				 return _sprSchBP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler obj = sprSchBP_ButtonClicked;
				FarPoint.Win.Spread.ChangeEventHandler obj2 = sprSchBP_Change;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprSchBP;
				if (fpSpread != null)
				{
					fpSpread.ButtonClicked -= obj;
					fpSpread.Change -= obj2;
				}
				_sprSchBP = value;
				fpSpread = _sprSchBP;
				if (fpSpread != null)
				{
					fpSpread.ButtonClicked += obj;
					fpSpread.Change += obj2;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
		{
			get
			{
				 return _sprSchBP_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchBP_Sheet1 = value;
			}
		}
		internal virtual TabPage TabPage20
		{
			get
			{
				 return _TabPage20;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _TabPage20 = value;
			}
		}
		internal virtual Label Label168
		{
			get
			{
				 return _Label168;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _Label168 = value;
			}
		}
		internal virtual Label Label167
		{
			get
			{
				 return _Label167;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _Label167 = value;
			}
		}
		internal virtual TabPage TabPage17
		{
			get
			{
				 return _TabPage17;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _TabPage17 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprDeduction35
        {
            get
            {
                return _sprDeduction35;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprDeduction35_Change;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprDeduction35;
                if ((object)fpSpread != null)
                {
                    fpSpread.Change -= obj;
                }
                _sprDeduction35 = value;
                fpSpread = _sprDeduction35;
                if ((object)fpSpread != null)
                {
                    fpSpread.Change += obj;
                }
            }
        }
		internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1
		{
			get
			{
				 return _sprDeduction35_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _sprDeduction35_Sheet1 = value;
			}
		}
		internal virtual Label Label271
		{
			get
			{
				return _Label271;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _Label271 = value;
			}
		} 
        
        internal virtual Label Label170
		{
			get
			{
				 return _Label170;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _Label170 = value;
			}
		}
		internal virtual Label Label169
		{
			get
			{
				 return _Label169;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _Label169 = value;
			}
		}
		
		internal virtual TabPage TabPage6
		{
			get
			{
				 return _TabPage6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _TabPage6 = value;
			}
		}
		internal virtual TextBox txtTotalCGSTCG
		{
			get
			{
				 return _txtTotalCGSTCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalCGSTCG = value;
			}
		}
		internal virtual Label Label127
		{
			get
			{
				 return _Label127;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _Label127 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
        {
            get
            {
                return _sprSTCG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprSTCG_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprSTCG_ButtonClicked;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSTCG;
                if ((object)fpSpread != null)
                {
                    fpSpread.Change -= obj;
                    fpSpread.ButtonClicked -= obj2;
                }
                _sprSTCG = value;
                fpSpread = _sprSTCG;
                if ((object)fpSpread != null)
                {
                    fpSpread.Change += obj;
                    fpSpread.ButtonClicked += obj2;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
        {
            get
            {
                return _sprSTCG_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG_Sheet1 = value;
            }
        } 
        
        internal virtual Label Label66
		{
			get
			{
				 return _Label66;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _Label66 = value;
			}
		}
		internal virtual TabPage TabPage15
		{
			get
			{
				 return _TabPage15;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _TabPage15 = value;
			}
		}
		internal virtual TextBox txtTotalLTCG
		{
			get
			{
				 return _txtTotalLTCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalLTCG = value;
			}
		}
		internal virtual Label Label126
		{
			get
			{
				 return _Label126;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _Label126 = value;
			}
		}
		internal virtual Label Label77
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
        
        internal virtual TabPage TabPage16
		{
			get
			{
				return _TabPage16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _TabPage16 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
		{
			get
			{
				return _sprSetOffCY;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSetOffCY = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
		{
			get
			{
				return _sprSetOffCY_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSetOffCY_Sheet1 = value;
			}
		}
		internal virtual Label Label108
		{
			get
			{
				 return _Label108;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _Label108 = value;
			}
		}
		internal virtual TextBox txtTotalCG
		{
			get
			{
				 return _txtTotalCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtTotalCG_TextChanged;
				TextBox textBox = _txtTotalCG;
				if ((object)textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtTotalCG = value;
				textBox = _txtTotalCG;
				if ((object)textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}
		internal virtual Label Label96
		{
			get
			{
				 return _Label96;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _Label96 = value;
			}
		}
		internal virtual Label Label79
		{
			get
			{
				 return _Label79;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _Label79 = value;
			}
		}
		internal virtual TabPage TabPage7
		{
			get
			{
				 return _TabPage7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _TabPage7 = value;
			}
		}
		
		internal virtual TabPage TabPage9
		{
			get
			{
				 return _TabPage9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _TabPage9 = value;
			}
		}
		internal virtual Label Label68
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
        
        internal virtual TabPage TabPage23
		{
			get
			{
				 return _TabPage23;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				 _TabPage23 = value;
			}
		}
		internal virtual TextBox txtUD5
		{
			get
			{
				return _txtUD5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUD5 = value;
			}
		}
		internal virtual TextBox txtUD6
		{
			get
			{
				return _txtUD6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUD6 = value;
			}
		}
		internal virtual TextBox txtUD4
		{
			get
			{
				return _txtUD4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUD4 = value;
			}
		}
		internal virtual TextBox txtUD3
		{
			get
			{
				return _txtUD3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUD3 = value;
			}
		}
		internal virtual TextBox txtUD2
		{
			get
			{
				return _txtUD2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUD2 = value;
			}
		}
		internal virtual TextBox txtUD1
		{
			get
			{
				return _txtUD1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUD1 = value;
			}
		}
		internal virtual TextBox txtTotalSch10AA
		{
			get
			{
				return _txtTotalSch10AA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtTotalSch10AA_TextChanged;
				TextBox textBox = _txtTotalSch10AA;
				if ((object)textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtTotalSch10AA = value;
				textBox = _txtTotalSch10AA;
				if ((object)textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprSch10AA
        {
            get
            {
                return _sprSch10AA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprSch10AA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler obj2 = sprSch10AA_Change;
                System.Windows.Forms.MouseEventHandler obj3 = sprSch10AA_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSch10AA;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= obj;
                    fpSpread.Change -= obj2;
                    ((Control)fpSpread).MouseDown -= obj3;
                }
                _sprSch10AA = value;
                fpSpread = _sprSch10AA;
                if (fpSpread != null)
                {
                    fpSpread.Advance += obj;
                    fpSpread.Change += obj2;
                    ((Control)fpSpread).MouseDown += obj3;
                }
            }
        }  
	}
}
