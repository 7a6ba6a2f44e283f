using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
        internal virtual System.Windows.Forms.Panel Panel1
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

        internal virtual System.Windows.Forms.PictureBox picValidateJson
        {
            get
            {
                return _picValidateJson;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = picValidateXML_Click;
                EventHandler eventHandler2 = picValidateXML_MouseEnter;
                var withEventsField__picValidateJson = _picValidateJson;
                if (withEventsField__picValidateJson != null)
                {
                    withEventsField__picValidateJson.Click -= eventHandler;
                    withEventsField__picValidateJson.MouseEnter -= eventHandler2;
                }

                _picValidateJson = value;
                withEventsField__picValidateJson = _picValidateJson;
                if (withEventsField__picValidateJson != null)
                {
                    withEventsField__picValidateJson.Click += eventHandler;
                    withEventsField__picValidateJson.MouseEnter += eventHandler2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicPrint
        {
            get
            {
                return _PicPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicPrint_Click;
                EventHandler eventHandler2 = PicPrint_MouseEnter;
                var withEventsField__PicPrint = _PicPrint;
                if (withEventsField__PicPrint != null)
                {
                    withEventsField__PicPrint.Click -= eventHandler;
                    withEventsField__PicPrint.MouseEnter -= eventHandler2;
                }

                _PicPrint = value;
                withEventsField__PicPrint = _PicPrint;
                if (withEventsField__PicPrint != null)
                {
                    withEventsField__PicPrint.Click += eventHandler;
                    withEventsField__PicPrint.MouseEnter += eventHandler2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation
        {
            get
            {
                return _PicFillFrmComputation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicFillFrmComputation_Click;
                EventHandler eventHandler2 = PicFillFrmComputation_MouseEnter;
                var withEventsField__PicFillFrmComputation = _PicFillFrmComputation;
                if (withEventsField__PicFillFrmComputation != null)
                {
                    withEventsField__PicFillFrmComputation.Click -= eventHandler;
                    withEventsField__PicFillFrmComputation.MouseEnter -= eventHandler2;
                }

                _PicFillFrmComputation = value;
                withEventsField__PicFillFrmComputation = _PicFillFrmComputation;
                if (withEventsField__PicFillFrmComputation != null)
                {
                    withEventsField__PicFillFrmComputation.Click += eventHandler;
                    withEventsField__PicFillFrmComputation.MouseEnter += eventHandler2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicValidateData
        {
            get
            {
                return _PicValidateData;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicValidateData_Click;
                EventHandler eventHandler2 = PicValidateData_MouseEnter;
                var withEventsField__PicValidateData = _PicValidateData;
                if (withEventsField__PicValidateData != null)
                {
                    withEventsField__PicValidateData.Click -= eventHandler;
                    withEventsField__PicValidateData.MouseEnter -= eventHandler2;
                }

                _PicValidateData = value;
                withEventsField__PicValidateData = _PicValidateData;
                if (withEventsField__PicValidateData != null)
                {
                    withEventsField__PicValidateData.Click += eventHandler;
                    withEventsField__PicValidateData.MouseEnter += eventHandler2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicUploadReturn
        {
            get
            {
                return _PicUploadReturn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicUploadReturn_Click;
                EventHandler eventHandler2 = PicUploadReturn_MouseEnter;
                var withEventsField__PicUploadReturn = _PicUploadReturn;
                if (withEventsField__PicUploadReturn != null)
                {
                    withEventsField__PicUploadReturn.Click -= eventHandler;
                    withEventsField__PicUploadReturn.MouseEnter -= eventHandler2;
                }

                _PicUploadReturn = value;
                withEventsField__PicUploadReturn = _PicUploadReturn;
                if (withEventsField__PicUploadReturn != null)
                {
                    withEventsField__PicUploadReturn.Click += eventHandler;
                    withEventsField__PicUploadReturn.MouseEnter += eventHandler2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicImportJson
        {
            get
            {
                return _PicImportJson;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicImportXML_Click;
                EventHandler eventHandler2 = PicImportXML_MouseEnter;
                var withEventsField__PicImportJson = _PicImportJson;
                if (withEventsField__PicImportJson != null)
                {
                    withEventsField__PicImportJson.Click -= eventHandler;
                    withEventsField__PicImportJson.MouseEnter -= eventHandler2;
                }

                _PicImportJson = value;
                withEventsField__PicImportJson = _PicImportJson;
                if (withEventsField__PicImportJson != null)
                {
                    withEventsField__PicImportJson.Click += eventHandler;
                    withEventsField__PicImportJson.MouseEnter += eventHandler2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicGenerateJson
        {
            get
            {
                return _PicGenerateJson;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicGenerateXML_Click;
                EventHandler eventHandler2 = PicGenerateXML_MouseEnter;
                var withEventsField__PicGenerateJson = _PicGenerateJson;
                if (withEventsField__PicGenerateJson != null)
                {
                    withEventsField__PicGenerateJson.Click -= eventHandler;
                    withEventsField__PicGenerateJson.MouseEnter -= eventHandler2;
                }

                _PicGenerateJson = value;
                withEventsField__PicGenerateJson = _PicGenerateJson;
                if (withEventsField__PicGenerateJson != null)
                {
                    withEventsField__PicGenerateJson.Click += eventHandler;
                    withEventsField__PicGenerateJson.MouseEnter += eventHandler2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicPreview
        {
            get
            {
                return _PicPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicPreview_MouseEnter;
                EventHandler eventHandler2 = PicPreview_Click;
                var withEventsField__PicPreview = _PicPreview;
                if (withEventsField__PicPreview != null)
                {
                    withEventsField__PicPreview.MouseEnter -= eventHandler;
                    withEventsField__PicPreview.Click -= eventHandler2;
                }

                _PicPreview = value;
                withEventsField__PicPreview = _PicPreview;
                if (withEventsField__PicPreview != null)
                {
                    withEventsField__PicPreview.MouseEnter += eventHandler;
                    withEventsField__PicPreview.Click += eventHandler2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicSave
        {
            get
            {
                return _PicSave;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicSave_Click;
                EventHandler eventHandler2 = PicSave_MouseEnter;
                var withEventsField__PicSave = _PicSave;
                if (withEventsField__PicSave != null)
                {
                    withEventsField__PicSave.Click -= eventHandler;
                    withEventsField__PicSave.MouseEnter -= eventHandler2;
                }

                _PicSave = value;
                withEventsField__PicSave = _PicSave;
                if (withEventsField__PicSave != null)
                {
                    withEventsField__PicSave.Click += eventHandler;
                    withEventsField__PicSave.MouseEnter += eventHandler2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label lblFillFrom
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

        internal virtual System.Windows.Forms.TabControl TabControl1
        {
            get
            {
                return _TabControl1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = TabControl1_Click;
                DrawItemEventHandler drawItemEventHandler = TabControl1_DrawItem;
                var withEventsField__TabControl1 = _TabControl1;
                if (withEventsField__TabControl1 != null)
                {
                    withEventsField__TabControl1.Click -= eventHandler;
                    withEventsField__TabControl1.DrawItem -= drawItemEventHandler;
                }

                _TabControl1 = value;
                withEventsField__TabControl1 = _TabControl1;
                if (withEventsField__TabControl1 != null)
                {
                    withEventsField__TabControl1.Click += eventHandler;
                    withEventsField__TabControl1.DrawItem += drawItemEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage1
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

        internal virtual System.Windows.Forms.TabPage TabPage24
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

        internal virtual System.Windows.Forms.TabPage TabPage25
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

        internal virtual System.Windows.Forms.TabPage TabPage26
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

        internal virtual System.Windows.Forms.Label Label237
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

        internal virtual System.Windows.Forms.TabPage TabPage27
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

        internal virtual System.Windows.Forms.Label Label244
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

        internal virtual System.Windows.Forms.Label Label243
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

        internal virtual System.Windows.Forms.Label Label242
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

        internal virtual System.Windows.Forms.Label Label241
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

        internal virtual System.Windows.Forms.Label Label239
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

        internal virtual System.Windows.Forms.TabPage TabPage2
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

        internal virtual System.Windows.Forms.TabPage TabPage4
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

        internal virtual System.Windows.Forms.TabPage TabPage5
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

        internal virtual System.Windows.Forms.TextBox txTownedPropertyValue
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

        internal virtual System.Windows.Forms.Label Label65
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

        internal virtual System.Windows.Forms.Button cmdDetailsOfCoOwner
        {
            get
            {
                return _cmdDetailsOfCoOwner;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = cmdDetailsOfCoOwner_Click;
                var withEventsField__cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
                if (withEventsField__cmdDetailsOfCoOwner != null)
                {
                    withEventsField__cmdDetailsOfCoOwner.Click -= eventHandler;
                }

                _cmdDetailsOfCoOwner = value;
                withEventsField__cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
                if (withEventsField__cmdDetailsOfCoOwner != null)
                {
                    withEventsField__cmdDetailsOfCoOwner.Click += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalInterestPayable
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

        internal virtual System.Windows.Forms.TextBox txtTotalAnnualLetableValue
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

        internal virtual System.Windows.Forms.TextBox txtTotal30Perct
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

        internal virtual System.Windows.Forms.TextBox txtRentUnrealised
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

        internal virtual System.Windows.Forms.TextBox txtTotalBalance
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

        internal virtual System.Windows.Forms.TextBox txtTaxesPaidToLA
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

        internal virtual System.Windows.Forms.TextBox txtTotalHousePropIncome
        {
            get
            {
                return _txtTotalHousePropIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotalHousePropIncome_TextChanged;
                var withEventsField__txtTotalHousePropIncome = _txtTotalHousePropIncome;
                if (withEventsField__txtTotalHousePropIncome != null)
                {
                    withEventsField__txtTotalHousePropIncome.TextChanged -= eventHandler;
                }

                _txtTotalHousePropIncome = value;
                withEventsField__txtTotalHousePropIncome = _txtTotalHousePropIncome;
                if (withEventsField__txtTotalHousePropIncome != null)
                {
                    withEventsField__txtTotalHousePropIncome.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalBPlusC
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

        internal virtual System.Windows.Forms.TextBox txtTotalHPIncome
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

        internal virtual System.Windows.Forms.TabPage TabPage8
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

        internal virtual System.Windows.Forms.TextBox txtNetTotalFromBP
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

        internal virtual System.Windows.Forms.Label Label270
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

        internal virtual System.Windows.Forms.TabPage TabPage20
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

        internal virtual System.Windows.Forms.TabPage TabPage17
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

        internal virtual System.Windows.Forms.Label Label271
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

        internal virtual System.Windows.Forms.Label Label170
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

        internal virtual System.Windows.Forms.Label Label169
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

        internal virtual System.Windows.Forms.TabPage TabPage15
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

        internal virtual System.Windows.Forms.TabPage TabPage16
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

        internal virtual System.Windows.Forms.Label Label108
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

        internal virtual System.Windows.Forms.TextBox txtTotalCG
        {
            get
            {
                return _txtTotalCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotalCG_TextChanged;
                var withEventsField__txtTotalCG = _txtTotalCG;
                if (withEventsField__txtTotalCG != null)
                {
                    withEventsField__txtTotalCG.TextChanged -= eventHandler;
                }

                _txtTotalCG = value;
                withEventsField__txtTotalCG = _txtTotalCG;
                if (withEventsField__txtTotalCG != null)
                {
                    withEventsField__txtTotalCG.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label96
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

        internal virtual System.Windows.Forms.Label Label79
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

        internal virtual System.Windows.Forms.Label Label78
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

        internal virtual System.Windows.Forms.TabPage TabPage7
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

        internal virtual System.Windows.Forms.TabPage TabPage9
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

        internal virtual System.Windows.Forms.Label Label68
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

        internal virtual System.Windows.Forms.Label Label69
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

        internal virtual System.Windows.Forms.TabPage TabPage23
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

        internal virtual System.Windows.Forms.TextBox txtUD5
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

        internal virtual System.Windows.Forms.TextBox txtUD6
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

        internal virtual System.Windows.Forms.TextBox txtUD4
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

        internal virtual System.Windows.Forms.TextBox txtUD3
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

        internal virtual System.Windows.Forms.TextBox txtUD2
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
