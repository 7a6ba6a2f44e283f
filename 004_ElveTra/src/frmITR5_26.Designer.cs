using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5_26 : Form
	{
        internal virtual Panel Panel1
		{
			get
			{
				return _Panel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel1 = value;
			}
		}

		internal virtual PictureBox picValidateJson
		{
			get
			{
				return _picValidateJson;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = picValidateXML_Click;
				EventHandler value3 = picValidateXML_MouseEnter;
				PictureBox picValidateJson = _picValidateJson;
				if (picValidateJson != null)
				{
					picValidateJson.Click -= value2;
					picValidateJson.MouseEnter -= value3;
				}

				_picValidateJson = value;
				picValidateJson = _picValidateJson;
				if (picValidateJson != null)
				{
					picValidateJson.Click += value2;
					picValidateJson.MouseEnter += value3;
				}
			}
		}

		internal virtual PictureBox PicPrint
		{
			get
			{
				return _PicPrint;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = PicPrint_Click;
				EventHandler value3 = PicPrint_MouseEnter;
				PictureBox picPrint = _PicPrint;
				if (picPrint != null)
				{
					picPrint.Click -= value2;
					picPrint.MouseEnter -= value3;
				}

				_PicPrint = value;
				picPrint = _PicPrint;
				if (picPrint != null)
				{
					picPrint.Click += value2;
					picPrint.MouseEnter += value3;
				}
			}
		}

		internal virtual PictureBox PicFillFrmComputation
		{
			get
			{
				return _PicFillFrmComputation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = PicFillFrmComputation_Click;
				EventHandler value3 = PicFillFrmComputation_MouseEnter;
				PictureBox picFillFrmComputation = _PicFillFrmComputation;
				if (picFillFrmComputation != null)
				{
					picFillFrmComputation.Click -= value2;
					picFillFrmComputation.MouseEnter -= value3;
				}

				_PicFillFrmComputation = value;
				picFillFrmComputation = _PicFillFrmComputation;
				if (picFillFrmComputation != null)
				{
					picFillFrmComputation.Click += value2;
					picFillFrmComputation.MouseEnter += value3;
				}
			}
		}

		internal virtual PictureBox PicValidateData
		{
			get
			{
				return _PicValidateData;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = PicValidateData_Click;
				EventHandler value3 = PicValidateData_MouseEnter;
				PictureBox picValidateData = _PicValidateData;
				if (picValidateData != null)
				{
					picValidateData.Click -= value2;
					picValidateData.MouseEnter -= value3;
				}

				_PicValidateData = value;
				picValidateData = _PicValidateData;
				if (picValidateData != null)
				{
					picValidateData.Click += value2;
					picValidateData.MouseEnter += value3;
				}
			}
		}

		internal virtual PictureBox PicUploadReturn
		{
			get
			{
				return _PicUploadReturn;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = PicUploadReturn_Click;
				EventHandler value3 = PicUploadReturn_MouseEnter;
				PictureBox picUploadReturn = _PicUploadReturn;
				if (picUploadReturn != null)
				{
					picUploadReturn.Click -= value2;
					picUploadReturn.MouseEnter -= value3;
				}

				_PicUploadReturn = value;
				picUploadReturn = _PicUploadReturn;
				if (picUploadReturn != null)
				{
					picUploadReturn.Click += value2;
					picUploadReturn.MouseEnter += value3;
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
				PictureBox picImportJson = _PicImportJson;
				if (picImportJson != null)
				{
					picImportJson.Click -= value2;
					picImportJson.MouseEnter -= value3;
				}

				_PicImportJson = value;
				picImportJson = _PicImportJson;
				if (picImportJson != null)
				{
					picImportJson.Click += value2;
					picImportJson.MouseEnter += value3;
				}
			}
		}

		internal virtual PictureBox PicGenerateJson
		{
			get
			{
				return _PicGenerateJson;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = PicGenerateXML_Click;
				EventHandler value3 = PicGenerateXML_MouseEnter;
				PictureBox picGenerateJson = _PicGenerateJson;
				if (picGenerateJson != null)
				{
					picGenerateJson.Click -= value2;
					picGenerateJson.MouseEnter -= value3;
				}

				_PicGenerateJson = value;
				picGenerateJson = _PicGenerateJson;
				if (picGenerateJson != null)
				{
					picGenerateJson.Click += value2;
					picGenerateJson.MouseEnter += value3;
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
				EventHandler value2 = PicPreview_MouseEnter;
				EventHandler value3 = PicPreview_Click;
				PictureBox picPreview = _PicPreview;
				if (picPreview != null)
				{
					picPreview.MouseEnter -= value2;
					picPreview.Click -= value3;
				}

				_PicPreview = value;
				picPreview = _PicPreview;
				if (picPreview != null)
				{
					picPreview.MouseEnter += value2;
					picPreview.Click += value3;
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
				PictureBox picSave = _PicSave;
				if (picSave != null)
				{
					picSave.Click -= value2;
					picSave.MouseEnter -= value3;
				}

				_PicSave = value;
				picSave = _PicSave;
				if (picSave != null)
				{
					picSave.Click += value2;
					picSave.MouseEnter += value3;
				}
			}
		}

		internal virtual Label lblFillFrom
		{
			get
			{
				return _lblFillFrom;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblFillFrom = value;
			}
		}

		internal virtual TabControl TabControl1
		{
			get
			{
				return _TabControl1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = TabControl1_Click;
				DrawItemEventHandler value3 = TabControl1_DrawItem;
				TabControl tabControl = _TabControl1;
				if (tabControl != null)
				{
					tabControl.Click -= value2;
					tabControl.DrawItem -= value3;
				}

				_TabControl1 = value;
				tabControl = _TabControl1;
				if (tabControl != null)
				{
					tabControl.Click += value2;
					tabControl.DrawItem += value3;
				}
			}
		}

		internal virtual TabPage TabPage1
		{
			get
			{
				return _TabPage1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
                _TabPage1 = value;
			}
		}

        internal virtual TabPage TabPage24
        {
            get
            {
                return _TabPage24;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage24 = value;
            }
        }

        internal virtual TabPage TabPage25
        {
            get
            {
                return _TabPage25;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage25 = value;
            }
        }

        internal virtual TabPage TabPage26
        {
            get
            {
                return _TabPage26;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage26 = value;
            }
        }

        internal virtual Label Label237
        {
            get
            {
                return _Label237;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label237 = value;
            }
        }
        internal virtual TabPage TabPage27
        {
            get
            {
                return _TabPage27;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage27 = value;
            }
        }

        internal virtual Label Label244
        {
            get
            {
                return _Label244;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label244 = value;
            }
        }

        internal virtual Label Label243
        {
            get
            {
                return _Label243;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label243 = value;
            }
        }

        internal virtual Label Label242
        {
            get
            {
                return _Label242;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label242 = value;
            }
        }
        internal virtual Label Label241
        {
            get
            {
                return _Label241;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label241 = value;
            }
        }

        internal virtual Label Label239
        {
            get
            {
                return _Label239;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label239 = value;
            }
        }


        internal virtual TabPage TabPage2
		{
			get
			{
				return _TabPage2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage2 = value;
			}
		}

		internal virtual TabPage TabPage4
		{
			get
			{
				return _TabPage4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage4 = value;
			}
		}

		internal virtual TabPage TabPage5
		{
			get
			{
				return _TabPage5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage5 = value;
			}
		}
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
				EventHandler value2 = cmdDetailsOfCoOwner_Click;
				Button cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
				if (cmdDetailsOfCoOwner != null)
				{
					cmdDetailsOfCoOwner.Click -= value2;
				}

				_cmdDetailsOfCoOwner = value;
				cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
				if (cmdDetailsOfCoOwner != null)
				{
					cmdDetailsOfCoOwner.Click += value2;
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
				EventHandler value2 = txtTotalHousePropIncome_TextChanged;
				TextBox txtTotalHousePropIncome = _txtTotalHousePropIncome;
				if (txtTotalHousePropIncome != null)
				{
					txtTotalHousePropIncome.TextChanged -= value2;
				}

				_txtTotalHousePropIncome = value;
				txtTotalHousePropIncome = _txtTotalHousePropIncome;
				if (txtTotalHousePropIncome != null)
				{
					txtTotalHousePropIncome.TextChanged += value2;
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
				EventHandler value2 = txtTotalCG_TextChanged;
				TextBox txtTotalCG = _txtTotalCG;
				if (txtTotalCG != null)
				{
					txtTotalCG.TextChanged -= value2;
				}
				_txtTotalCG = value;
				txtTotalCG = _txtTotalCG;
				if (txtTotalCG != null)
				{
					txtTotalCG.TextChanged += value2;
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

		internal virtual Label Label78
		{
			get
			{
				return _Label78;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label78 = value;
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

		internal virtual Label Label69
		{
			get
			{
				return _Label69;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label69 = value;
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
	}
}
