using System;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Panel Panel1
        {
            get { return _Panel1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Panel1 = value; }
        }

        internal virtual System.Windows.Forms.PictureBox picValidateJson
        {
            get { return _picValidateJson; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = picValidateXML_Click;
                EventHandler mouseEnterHandler = picValidateXML_MouseEnter;
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click -= clickHandler;
                    _picValidateJson.MouseEnter -= mouseEnterHandler;
                }
                _picValidateJson = value;
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click += clickHandler;
                    _picValidateJson.MouseEnter += mouseEnterHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicPrint
        {
            get { return _PicPrint; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicPrint_Click;
                EventHandler mouseEnterHandler = PicPrint_MouseEnter;
                if (_PicPrint != null)
                {
                    _PicPrint.Click -= clickHandler;
                    _PicPrint.MouseEnter -= mouseEnterHandler;
                }
                _PicPrint = value;
                if (_PicPrint != null)
                {
                    _PicPrint.Click += clickHandler;
                    _PicPrint.MouseEnter += mouseEnterHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation
        {
            get { return _PicFillFrmComputation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicFillFrmComputation_Click;
                EventHandler mouseEnterHandler = PicFillFrmComputation_MouseEnter;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click -= clickHandler;
                    _PicFillFrmComputation.MouseEnter -= mouseEnterHandler;
                }
                _PicFillFrmComputation = value;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click += clickHandler;
                    _PicFillFrmComputation.MouseEnter += mouseEnterHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicValidateData
        {
            get { return _PicValidateData; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicValidateData_Click;
                EventHandler mouseEnterHandler = PicValidateData_MouseEnter;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click -= clickHandler;
                    _PicValidateData.MouseEnter -= mouseEnterHandler;
                }
                _PicValidateData = value;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click += clickHandler;
                    _PicValidateData.MouseEnter += mouseEnterHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicUploadReturn
        {
            get { return _PicUploadReturn; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicUploadReturn_Click;
                EventHandler mouseEnterHandler = PicUploadReturn_MouseEnter;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.Click -= clickHandler;
                    _PicUploadReturn.MouseEnter -= mouseEnterHandler;
                }
                _PicUploadReturn = value;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.Click += clickHandler;
                    _PicUploadReturn.MouseEnter += mouseEnterHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicImportJson
        {
            get { return _PicImportJson; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicImportXML_Click;
                EventHandler mouseEnterHandler = PicImportXML_MouseEnter;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click -= clickHandler;
                    _PicImportJson.MouseEnter -= mouseEnterHandler;
                }
                _PicImportJson = value;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click += clickHandler;
                    _PicImportJson.MouseEnter += mouseEnterHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicGenerateJson
        {
            get { return _PicGenerateJson; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicGenerateXML_Click;
                EventHandler mouseEnterHandler = PicGenerateXML_MouseEnter;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click -= clickHandler;
                    _PicGenerateJson.MouseEnter -= mouseEnterHandler;
                }
                _PicGenerateJson = value;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click += clickHandler;
                    _PicGenerateJson.MouseEnter += mouseEnterHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicPreview
        {
            get { return _PicPreview; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler mouseEnterHandler = PicPreview_MouseEnter;
                EventHandler clickHandler = PicPreview_Click;
                if (_PicPreview != null)
                {
                    _PicPreview.MouseEnter -= mouseEnterHandler;
                    _PicPreview.Click -= clickHandler;
                }
                _PicPreview = value;
                if (_PicPreview != null)
                {
                    _PicPreview.MouseEnter += mouseEnterHandler;
                    _PicPreview.Click += clickHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicSave
        {
            get { return _PicSave; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = PicSave_Click;
                EventHandler mouseEnterHandler = PicSave_MouseEnter;
                if (_PicSave != null)
                {
                    _PicSave.Click -= clickHandler;
                    _PicSave.MouseEnter -= mouseEnterHandler;
                }
                _PicSave = value;
                if (_PicSave != null)
                {
                    _PicSave.Click += clickHandler;
                    _PicSave.MouseEnter += mouseEnterHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label lblFillFrom
        {
            get { return _lblFillFrom; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _lblFillFrom = value; }
        }

        internal virtual System.Windows.Forms.TabControl TabControl1
        {
            get { return _TabControl1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = TabControl1_Click;
                System.Windows.Forms.DrawItemEventHandler drawItemHandler = TabControl1_DrawItem;
                if (_TabControl1 != null)
                {
                    _TabControl1.Click -= clickHandler;
                    _TabControl1.DrawItem -= drawItemHandler;
                }
                _TabControl1 = value;
                if (_TabControl1 != null)
                {
                    _TabControl1.Click += clickHandler;
                    _TabControl1.DrawItem += drawItemHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage1
        {
            get { return _TabPage1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage1 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage24
        {
            get { return _TabPage24; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage24 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage25
        {
            get { return _TabPage25; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage25 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage26
        {
            get { return _TabPage26; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage26 = value; }
        }

        internal virtual System.Windows.Forms.Label Label237
        {
            get { return _Label237; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label237 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage27
        {
            get { return _TabPage27; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage27 = value; }
        }

        internal virtual System.Windows.Forms.Label Label244
        {
            get { return _Label244; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label244 = value; }
        }

        internal virtual System.Windows.Forms.Label Label243
        {
            get { return _Label243; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label243 = value; }
        }

        internal virtual System.Windows.Forms.Label Label242
        {
            get { return _Label242; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label242 = value; }
        }

        internal virtual System.Windows.Forms.Label Label241
        {
            get { return _Label241; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label241 = value; }
        }

        internal virtual System.Windows.Forms.Label Label239
        {
            get { return _Label239; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label239 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage2
        {
            get { return _TabPage2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage2 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage4
        {
            get { return _TabPage4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage4 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage5
        {
            get { return _TabPage5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage5 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txTownedPropertyValue
        {
            get { return _txTownedPropertyValue; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txTownedPropertyValue = value; }
        }

        internal virtual System.Windows.Forms.Label Label65
        {
            get { return _Label65; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label65 = value; }
        }

        internal virtual System.Windows.Forms.Button cmdDetailsOfCoOwner
        {
            get { return _cmdDetailsOfCoOwner; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler clickHandler = cmdDetailsOfCoOwner_Click;
                if (_cmdDetailsOfCoOwner != null)
                {
                    _cmdDetailsOfCoOwner.Click -= clickHandler;
                }
                _cmdDetailsOfCoOwner = value;
                if (_cmdDetailsOfCoOwner != null)
                {
                    _cmdDetailsOfCoOwner.Click += clickHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalInterestPayable
        {
            get { return _txtTotalInterestPayable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalInterestPayable = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalAnnualLetableValue
        {
            get { return _txtTotalAnnualLetableValue; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalAnnualLetableValue = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotal30Perct
        {
            get { return _txtTotal30Perct; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotal30Perct = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtRentUnrealised
        {
            get { return _txtRentUnrealised; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtRentUnrealised = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalBalance
        {
            get { return _txtTotalBalance; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalBalance = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxesPaidToLA
        {
            get { return _txtTaxesPaidToLA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTaxesPaidToLA = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalHousePropIncome
        {
            get { return _txtTotalHousePropIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtTotalHousePropIncome_TextChanged;
                if (_txtTotalHousePropIncome != null)
                {
                    _txtTotalHousePropIncome.TextChanged -= textChangedHandler;
                }
                _txtTotalHousePropIncome = value;
                if (_txtTotalHousePropIncome != null)
                {
                    _txtTotalHousePropIncome.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalBPlusC
        {
            get { return _txtTotalBPlusC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalBPlusC = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalHPIncome
        {
            get { return _txtTotalHPIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalHPIncome = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage8
        {
            get { return _TabPage8; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage8 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtNetTotalFromBP
        {
            get { return _txtNetTotalFromBP; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtNetTotalFromBP = value; }
        }

        internal virtual System.Windows.Forms.Label Label270
        {
            get { return _Label270; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label270 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage20
        {
            get { return _TabPage20; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage20 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage17
        {
            get { return _TabPage17; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage17 = value; }
        }

        internal virtual System.Windows.Forms.Label Label271
        {
            get { return _Label271; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label271 = value; }
        }

        internal virtual System.Windows.Forms.Label Label170
        {
            get { return _Label170; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label170 = value; }
        }

        internal virtual System.Windows.Forms.Label Label169
        {
            get { return _Label169; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label169 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage15
        {
            get { return _TabPage15; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage15 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage16
        {
            get { return _TabPage16; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage16 = value; }
        }

        internal virtual System.Windows.Forms.Label Label108
        {
            get { return _Label108; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label108 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalCG
        {
            get { return _txtTotalCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtTotalCG_TextChanged;
                if (_txtTotalCG != null)
                {
                    _txtTotalCG.TextChanged -= textChangedHandler;
                }
                _txtTotalCG = value;
                if (_txtTotalCG != null)
                {
                    _txtTotalCG.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label96
        {
            get { return _Label96; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label96 = value; }
        }

        internal virtual System.Windows.Forms.Label Label79
        {
            get { return _Label79; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label79 = value; }
        }

        internal virtual System.Windows.Forms.Label Label78
        {
            get { return _Label78; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label78 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage7
        {
            get { return _TabPage7; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage7 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage9
        {
            get { return _TabPage9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage9 = value; }
        }

        internal virtual System.Windows.Forms.Label Label68
        {
            get { return _Label68; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label68 = value; }
        }

        internal virtual System.Windows.Forms.Label Label69
        {
            get { return _Label69; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label69 = value; }
        }

        internal virtual System.Windows.Forms.TabPage TabPage23
        {
            get { return _TabPage23; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage23 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtUD5
        {
            get { return _txtUD5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtUD5 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtUD6
        {
            get { return _txtUD6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtUD6 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtUD4
        {
            get { return _txtUD4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtUD4 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtUD3
        {
            get { return _txtUD3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtUD3 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtUD2
        {
            get { return _txtUD2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtUD2 = value; }
        }
    }
}
