using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_24 : Form
	{

		internal virtual PictureBox PicUploadReturn
		{
			get
			{
				return _PicUploadReturn;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                EventHandler value2 = PicUploadReturn_MouseEnter;
                EventHandler value3 = PicUploadReturn_Click;
				if (_PicUploadReturn != null)
				{
                    _PicUploadReturn.MouseEnter -= value2;
                    _PicUploadReturn.Click -= value3;
				}
				_PicUploadReturn = value;
				if (_PicUploadReturn != null)
				{
                    _PicUploadReturn.MouseEnter += value2;
                    _PicUploadReturn.Click += value3;
				}
			}
		}

		internal virtual PictureBox PicImportJson
		{
			get
			{
				return _PicImportJson;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                EventHandler value2 = PicImportXML_Click;
                EventHandler value3 = PicImportXML_MouseEnter;
				if (_PicImportJson != null)
				{
                    _PicImportJson.Click -= value2;
                    _PicImportJson.MouseEnter -= value3;
				}
				_PicImportJson = value;
				if (_PicImportJson != null)
				{
                    _PicImportJson.Click += value2;
                    _PicImportJson.MouseEnter += value3;
				}
			}
		}

		internal virtual PictureBox PicPreview
		{
			get
			{
				return _PicPreview;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                EventHandler value2 = PicPreview_Click;
                EventHandler value3 = PicPreview_MouseEnter;
				if (_PicPreview != null)
				{
                    _PicPreview.Click -= value2;
                    _PicPreview.MouseEnter -= value3;
				}
				_PicPreview = value;
				if (_PicPreview != null)
				{
                    _PicPreview.Click += value2;
                    _PicPreview.MouseEnter += value3;
				}
			}
		}

		internal virtual PictureBox PicSave
		{
			get
			{
				return _PicSave;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                EventHandler value2 = PicSave_Click;
                EventHandler value3 = PicSave_MouseEnter;
				if (_PicSave != null)
				{
                    _PicSave.Click -= value2;
                    _PicSave.MouseEnter -= value3;
				}
				_PicSave = value;
				if (_PicSave != null)
				{
                    _PicSave.Click += value2;
                    _PicSave.MouseEnter += value3;
				}
			}
		}

		internal virtual Button btnNext
		{
			get
			{
				return _btnNext;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                EventHandler value2 = btnNext_Click;
				if (_btnNext != null)
				{
                    _btnNext.Click -= value2;
				}
				_btnNext = value;
				if (_btnNext != null)
				{
                    _btnNext.Click += value2;
				}
			}
		}

		internal virtual Button btnPrev
		{
			get
			{
				return _btnPrev;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                EventHandler value2 = btnPrev_Click;
				if (_btnPrev != null)
				{
                    _btnPrev.Click -= value2;
				}
				_btnPrev = value;
				if (_btnPrev != null)
				{
                    _btnPrev.Click += value2;
				}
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

		internal virtual FpSpread sprDeduction
		{
			get
			{
				return _sprDeduction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                AdvanceEventHandler value2 = sprDeduction_Advance;
                ChangeEventHandler value3 = sprDeduction_Change;
                MouseEventHandler value4 = sprDeduction_MouseDown;
				if (_sprDeduction != null)
				{
                    _sprDeduction.Advance -= value2;
                    _sprDeduction.Change -= value3;
                    ((Control)_sprDeduction).MouseDown -= value4;
				}
				_sprDeduction = value;
				if (_sprDeduction != null)
				{
                    _sprDeduction.Advance += value2;
                    _sprDeduction.Change += value3;
                    ((Control)_sprDeduction).MouseDown += value4;
				}
			}
		}

		internal virtual SheetView sprDeduction_Sheet1
		{
			get
			{
				return _sprDeduction_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduction_Sheet1 = value;
			}
		}

		internal virtual Label Label217
		{
			get
			{
				return _Label217;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label217 = value;
			}
		}

		internal virtual TextBox txtSchdSITotal
		{
			get
			{
				return _txtSchdSITotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                EventHandler value2 = txtSchdSITotal_TextChanged;
				if (_txtSchdSITotal != null)
				{
                    _txtSchdSITotal.TextChanged -= value2;
				}
				_txtSchdSITotal = value;
				if (_txtSchdSITotal != null)
				{
                    _txtSchdSITotal.TextChanged += value2;
				}
			}
		}

		internal virtual FpSpread sprIncChargebleIT3
		{
			get
			{
				return _sprIncChargebleIT3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                AdvanceEventHandler value2 = sprIncChargebleIT3_Advance;
                ChangeEventHandler value3 = sprIncChargebleIT3_Change;
                EditorNotifyEventHandler value4 = sprIncChargebleIT3_ComboCloseUp;
                MouseEventHandler value5 = sprIncChargebleIT3_MouseDown;
                EventHandler value6 = sprIncChargebleIT3_Leave;
                EventHandler value7 = sprIncChargebleIT3_Enter;
				if (_sprIncChargebleIT3 != null)
				{
                    _sprIncChargebleIT3.Advance -= value2;
                    _sprIncChargebleIT3.Change -= value3;
                    _sprIncChargebleIT3.ComboCloseUp -= value4;
                    ((Control)_sprIncChargebleIT3).MouseDown -= value5;
                    ((Control)_sprIncChargebleIT3).Leave -= value6;
                    ((Control)_sprIncChargebleIT3).Enter -= value7;
				}
				_sprIncChargebleIT3 = value;
				if (_sprIncChargebleIT3 != null)
				{
                    _sprIncChargebleIT3.Advance += value2;
                    _sprIncChargebleIT3.Change += value3;
                    _sprIncChargebleIT3.ComboCloseUp += value4;
                    ((Control)_sprIncChargebleIT3).MouseDown += value5;
                    ((Control)_sprIncChargebleIT3).Leave += value6;
                    ((Control)_sprIncChargebleIT3).Enter += value7;
				}
			}
		}

		internal virtual SheetView sprIncChargebleIT3_Sheet1
		{
			get
			{
				return _sprIncChargebleIT3_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprIncChargebleIT3_Sheet1 = value;
			}
		}

		internal virtual TextBox txtSITAXTotal
		{
			get
			{
				return _txtSITAXTotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                EventHandler value2 = txtSchdSITotal_TextChanged;
                EventHandler value3 = txtSITAXTotal_TextChanged;
				if (_txtSITAXTotal != null)
				{
                    _txtSITAXTotal.TextChanged -= value2;
                    _txtSITAXTotal.TextChanged -= value3;
				}
				_txtSITAXTotal = value;
				if (_txtSITAXTotal != null)
				{
					_txtSITAXTotal.TextChanged += value2;
					_txtSITAXTotal.TextChanged += value3;
				}
			}
		}

		internal virtual Label Label220
		{
			get
			{
				return _Label220;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label220 = value;
			}
		}

		internal virtual Label Label225
		{
			get
			{
				return _Label225;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label225 = value;
			}
		}

		internal virtual Label Label226
		{
			get
			{
				return _Label226;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label226 = value;
			}
		}

		internal virtual Label Label252
		{
			get
			{
				return _Label252;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label252 = value;
			}
		}

		internal virtual FpSpread FpSpread1
		{
			get
			{
				return _FpSpread1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_FpSpread1 = value;
			}
		}

		internal virtual SheetView SheetView2
		{
			get
			{
				return _SheetView2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SheetView2 = value;
			}
		}

		internal virtual Label Label274
		{
			get
			{
				return _Label274;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label274 = value;
			}
		}

		internal virtual TextBox TextBox1
		{
			get
			{
				return _TextBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox1 = value;
			}
		}

		internal virtual Label Label288
		{
			get
			{
				return _Label288;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label288 = value;
			}
		}

		internal virtual TextBox TextBox2
		{
			get
			{
				return _TextBox2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox2 = value;
			}
		}

		internal virtual TextBox TextBox3
		{
			get
			{
				return _TextBox3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox3 = value;
			}
		}

		internal virtual TextBox TextBox4
		{
			get
			{
				return _TextBox4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox4 = value;
			}
		}

		internal virtual TextBox TextBox5
		{
			get
			{
				return _TextBox5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox5 = value;
			}
		}

		internal virtual TextBox TextBox6
		{
			get
			{
				return _TextBox6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox6 = value;
			}
		}

		internal virtual TextBox TextBox7
		{
			get
			{
				return _TextBox7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox7 = value;
			}
		}

		internal virtual Label Label291
		{
			get
			{
				return _Label291;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label291 = value;
			}
		}

		internal virtual Label Label292
		{
			get
			{
				return _Label292;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label292 = value;
			}
		}

		internal virtual Label Label293
		{
			get
			{
				return _Label293;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label293 = value;
			}
		}

		internal virtual Label Label294
		{
			get
			{
				return _Label294;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label294 = value;
			}
		}

		internal virtual Label Label295
		{
			get
			{
				return _Label295;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label295 = value;
			}
		}

		internal virtual Label Label296
		{
			get
			{
				return _Label296;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label296 = value;
			}
		}

		internal virtual Label Label297
		{
			get
			{
				return _Label297;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label297 = value;
			}
		}

		internal virtual Label Label298
		{
			get
			{
				return _Label298;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label298 = value;
			}
		}

		internal virtual TextBox TextBox8
		{
			get
			{
				return _TextBox8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox8 = value;
			}
		}

		internal virtual FpSpread FpSpread2
		{
			get
			{
				return _FpSpread2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_FpSpread2 = value;
			}
		}

		internal virtual SheetView SheetView3
		{
			get
			{
				return _SheetView3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SheetView3 = value;
			}
		}

		internal virtual TextBox TextBox9
		{
			get
			{
				return _TextBox9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox9 = value;
			}
		}

		internal virtual Label Label299
		{
			get
			{
				return _Label299;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label299 = value;
			}
		}

		internal virtual Label Label300
		{
			get
			{
				return _Label300;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label300 = value;
			}
		}

		internal virtual Label Label301
		{
			get
			{
				return _Label301;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label301 = value;
			}
		}

		internal virtual Label Label302
		{
			get
			{
				return _Label302;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label302 = value;
			}
		}

		internal virtual FpSpread FpSpread3
		{
			get
			{
				return _FpSpread3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_FpSpread3 = value;
			}
		}

		internal virtual SheetView SheetView4
		{
			get
			{
				return _SheetView4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SheetView4 = value;
			}
		}

		internal virtual Label Label303
		{
			get
			{
				return _Label303;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label303 = value;
			}
		}

		internal virtual TextBox TextBox13
		{
			get
			{
				return _TextBox13;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox13 = value;
			}
		}

		internal virtual Label Label304
		{
			get
			{
				return _Label304;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label304 = value;
			}
		}

		internal virtual TextBox TextBox14
		{
			get
			{
				return _TextBox14;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox14 = value;
			}
		}

		internal virtual TextBox TextBox15
		{
			get
			{
				return _TextBox15;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox15 = value;
			}
		}

		internal virtual TextBox TextBox16
		{
			get
			{
				return _TextBox16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox16 = value;
			}
		}

		internal virtual TextBox TextBox17
		{
			get
			{
				return _TextBox17;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox17 = value;
			}
		}

		internal virtual TextBox TextBox18
		{
			get
			{
				return _TextBox18;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox18 = value;
			}
		}

		internal virtual TextBox TextBox19
		{
			get
			{
				return _TextBox19;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox19 = value;
			}
		}

		internal virtual Label Label305
		{
			get
			{
				return _Label305;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label305 = value;
			}
		}

		internal virtual Label Label306
		{
			get
			{
				return _Label306;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label306 = value;
			}
		}

		internal virtual Label Label307
		{
			get
			{
				return _Label307;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label307 = value;
			}
		}

		internal virtual Label Label308
		{
			get
			{
				return _Label308;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label308 = value;
			}
		}

		internal virtual Label Label309
		{
			get
			{
				return _Label309;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label309 = value;
			}
		}

		internal virtual Label Label310
		{
			get
			{
				return _Label310;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label310 = value;
			}
		}

		internal virtual Label Label311
		{
			get
			{
				return _Label311;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label311 = value;
			}
		}
	}
}
