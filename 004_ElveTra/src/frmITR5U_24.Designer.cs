using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Panel _Panel1;

        internal virtual System.Windows.Forms.Panel Panel1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Panel1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel1 = value;
            }
        }

        private System.Windows.Forms.PictureBox _picValidateJson;

        internal virtual System.Windows.Forms.PictureBox picValidateJson
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _picValidateJson;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = picValidateXML_Click;
                EventHandler EventHandler1 = picValidateXML_MouseEnter;
                var withEventsField_picValidateJson = _picValidateJson;
                if (withEventsField_picValidateJson != null)
                {
                    withEventsField_picValidateJson.Click -= EventHandler;
                    withEventsField_picValidateJson.MouseEnter -= EventHandler1;
                }

                _picValidateJson = value;
                withEventsField_picValidateJson = _picValidateJson;
                if (withEventsField_picValidateJson != null)
                {
                    withEventsField_picValidateJson.Click += EventHandler;
                    withEventsField_picValidateJson.MouseEnter += EventHandler1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicPrint;

        internal virtual System.Windows.Forms.PictureBox PicPrint
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicPrint;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = PicPrint_Click;
                EventHandler EventHandler1 = PicPrint_MouseEnter;
                var withEventsField__PicPrint = _PicPrint;
                if (withEventsField__PicPrint != null)
                {
                    withEventsField__PicPrint.Click -= EventHandler;
                    withEventsField__PicPrint.MouseEnter -= EventHandler1;
                }

                _PicPrint = value;
                withEventsField__PicPrint = _PicPrint;
                if (withEventsField__PicPrint != null)
                {
                    withEventsField__PicPrint.Click += EventHandler;
                    withEventsField__PicPrint.MouseEnter += EventHandler1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicFillFrmComputation;

        internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicFillFrmComputation;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = PicFillFrmComputation_Click;
                EventHandler EventHandler1 = PicFillFrmComputation_MouseEnter;
                var withEventsField_PicFillFrmComputation = _PicFillFrmComputation;
                if (withEventsField_PicFillFrmComputation != null)
                {
                    withEventsField_PicFillFrmComputation.Click -= EventHandler;
                    withEventsField_PicFillFrmComputation.MouseEnter -= EventHandler1;
                }

                _PicFillFrmComputation = value;
                withEventsField_PicFillFrmComputation = _PicFillFrmComputation;
                if (withEventsField_PicFillFrmComputation != null)
                {
                    withEventsField_PicFillFrmComputation.Click += EventHandler;
                    withEventsField_PicFillFrmComputation.MouseEnter += EventHandler1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicValidateData;

        internal virtual System.Windows.Forms.PictureBox PicValidateData
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicValidateData;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = PicValidateData_Click;
                EventHandler EventHandler1 = PicValidateData_MouseEnter;
                var withEventsField_PicValidateData = _PicValidateData;
                if (withEventsField_PicValidateData != null)
                {
                    withEventsField_PicValidateData.Click -= EventHandler;
                    withEventsField_PicValidateData.MouseEnter -= EventHandler1;
                }

                _PicValidateData = value;
                withEventsField_PicValidateData = _PicValidateData;
                if (withEventsField_PicValidateData != null)
                {
                    withEventsField_PicValidateData.Click += EventHandler;
                    withEventsField_PicValidateData.MouseEnter += EventHandler1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicUploadReturn;

        internal virtual System.Windows.Forms.PictureBox PicUploadReturn
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicUploadReturn;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = PicUploadReturn_Click;
                EventHandler EventHandler1 = PicUploadReturn_MouseEnter;
                var withEventsField_PicUploadReturn = _PicUploadReturn;
                if (withEventsField_PicUploadReturn != null)
                {
                    withEventsField_PicUploadReturn.Click -= EventHandler;
                    withEventsField_PicUploadReturn.MouseEnter -= EventHandler1;
                }

                _PicUploadReturn = value;
                withEventsField_PicUploadReturn = _PicUploadReturn;
                if (withEventsField_PicUploadReturn != null)
                {
                    withEventsField_PicUploadReturn.Click += EventHandler;
                    withEventsField_PicUploadReturn.MouseEnter += EventHandler1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicImportJson;

        internal virtual System.Windows.Forms.PictureBox PicImportJson
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicImportJson;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = PicImportXML_Click;
                EventHandler EventHandler1 = PicImportXML_MouseEnter;
                var withEventsField_PicImportJson = _PicImportJson;
                if (withEventsField_PicImportJson != null)
                {
                    withEventsField_PicImportJson.Click -= EventHandler;
                    withEventsField_PicImportJson.MouseEnter -= EventHandler1;
                }

                _PicImportJson = value;
                withEventsField_PicImportJson = _PicImportJson;
                if (withEventsField_PicImportJson != null)
                {
                    withEventsField_PicImportJson.Click += EventHandler;
                    withEventsField_PicImportJson.MouseEnter += EventHandler1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicGenerateJson;

        internal virtual System.Windows.Forms.PictureBox PicGenerateJson
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicGenerateJson;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = PicGenerateXML_Click;
                EventHandler EventHandler1 = PicGenerateXML_MouseEnter;
                var withEventsField_PicGenerateJson = _PicGenerateJson;
                if (withEventsField_PicGenerateJson != null)
                {
                    withEventsField_PicGenerateJson.Click -= EventHandler;
                    withEventsField_PicGenerateJson.MouseEnter -= EventHandler1;
                }

                _PicGenerateJson = value;
                withEventsField_PicGenerateJson = _PicGenerateJson;
                if (withEventsField_PicGenerateJson != null)
                {
                    withEventsField_PicGenerateJson.Click += EventHandler;
                    withEventsField_PicGenerateJson.MouseEnter += EventHandler1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicPreview;

        internal virtual System.Windows.Forms.PictureBox PicPreview
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicPreview;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = PicPreview_MouseEnter;
                EventHandler EventHandler1 = PicPreview_Click;
                var withEventsField__PicPreview = _PicPreview;
                if (withEventsField__PicPreview != null)
                {
                    withEventsField__PicPreview.MouseEnter -= EventHandler;
                    withEventsField__PicPreview.Click -= EventHandler1;
                }

                _PicPreview = value;
                withEventsField__PicPreview = _PicPreview;
                if (withEventsField__PicPreview != null)
                {
                    withEventsField__PicPreview.MouseEnter += EventHandler;
                    withEventsField__PicPreview.Click += EventHandler1;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicSave;

        internal virtual System.Windows.Forms.PictureBox PicSave
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicSave;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = PicSave_Click;
                EventHandler EventHandler1 = PicSave_MouseEnter;
                var withEventsField_PicSave = _PicSave;
                if (withEventsField_PicSave != null)
                {
                    withEventsField_PicSave.Click -= EventHandler;
                    withEventsField_PicSave.MouseEnter -= EventHandler1;
                }

                _PicSave = value;
                withEventsField_PicSave = _PicSave;
                if (withEventsField_PicSave != null)
                {
                    withEventsField_PicSave.Click += EventHandler;
                    withEventsField_PicSave.MouseEnter += EventHandler1;
                }
            }
        }

        private System.Windows.Forms.Label _lblFillFrom;

        internal virtual System.Windows.Forms.Label lblFillFrom
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblFillFrom;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblFillFrom = value;
            }
        }

        private System.Windows.Forms.TabControl _TabControl1;

        internal virtual System.Windows.Forms.TabControl TabControl1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabControl1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = TabControl1_Click;
                DrawItemEventHandler DrawItemEventHandler = TabControl1_DrawItem;
                var withEventsField__TabControl1 = _TabControl1;
                if (withEventsField__TabControl1 != null)
                {
                    withEventsField__TabControl1.Click -= EventHandler;
                    withEventsField__TabControl1.DrawItem -= DrawItemEventHandler;
                }

                _TabControl1 = value;
                withEventsField__TabControl1 = _TabControl1;
                if (withEventsField__TabControl1 != null)
                {
                    withEventsField__TabControl1.Click += EventHandler;
                    withEventsField__TabControl1.DrawItem += DrawItemEventHandler;
                }
            }
        }

        private System.Windows.Forms.TabPage _TabPage1;

        internal virtual System.Windows.Forms.TabPage TabPage1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage1;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage1 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage24;

        internal virtual System.Windows.Forms.TabPage TabPage24
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage24;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage24 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage25;

        internal virtual System.Windows.Forms.TabPage TabPage25
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage25;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage25 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage26;

        internal virtual System.Windows.Forms.TabPage TabPage26
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage26;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage26 = value;
            }
        }

        private System.Windows.Forms.Label _Label237;

        internal virtual System.Windows.Forms.Label Label237
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label237;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label237 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage27;

        internal virtual System.Windows.Forms.TabPage TabPage27
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage27;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage27 = value;
            }
        }

        private System.Windows.Forms.Label _Label244;

        internal virtual System.Windows.Forms.Label Label244
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label244;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label244 = value;
            }
        }

        private System.Windows.Forms.Label _Label243;

        internal virtual System.Windows.Forms.Label Label243
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label243;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label243 = value;
            }
        }

        private System.Windows.Forms.Label _Label242;

        internal virtual System.Windows.Forms.Label Label242
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label242;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label242 = value;
            }
        }

        private System.Windows.Forms.Label _Label241;

        internal virtual System.Windows.Forms.Label Label241
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label241;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label241 = value;
            }
        }

        private System.Windows.Forms.Label _Label239;

        internal virtual System.Windows.Forms.Label Label239
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label239;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label239 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage2;

        internal virtual System.Windows.Forms.TabPage TabPage2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage2;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage2 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage4;

        internal virtual System.Windows.Forms.TabPage TabPage4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage4;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage4 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage5;

        internal virtual System.Windows.Forms.TabPage TabPage5
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage5;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage5 = value;
            }
        }

        private System.Windows.Forms.TextBox _txTownedPropertyValue;

        internal virtual System.Windows.Forms.TextBox txTownedPropertyValue
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txTownedPropertyValue;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txTownedPropertyValue = value;
            }
        }

        private System.Windows.Forms.Label _Label65;

        internal virtual System.Windows.Forms.Label Label65
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label65;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label65 = value;
            }
        }

        private System.Windows.Forms.Button _cmdDetailsOfCoOwner;

        internal virtual System.Windows.Forms.Button cmdDetailsOfCoOwner
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cmdDetailsOfCoOwner;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = cmdDetailsOfCoOwner_Click;
                var withEventsField__cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
                if (withEventsField__cmdDetailsOfCoOwner != null)
                {
                    withEventsField__cmdDetailsOfCoOwner.Click -= EventHandler;
                }

                _cmdDetailsOfCoOwner = value;
                withEventsField__cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
                if (withEventsField__cmdDetailsOfCoOwner != null)
                {
                    withEventsField__cmdDetailsOfCoOwner.Click += EventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtTotalInterestPayable;

        internal virtual System.Windows.Forms.TextBox txtTotalInterestPayable
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalInterestPayable;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalInterestPayable = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalAnnualLetableValue;

        internal virtual System.Windows.Forms.TextBox txtTotalAnnualLetableValue
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalAnnualLetableValue;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAnnualLetableValue = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotal30Perct;

        internal virtual System.Windows.Forms.TextBox txtTotal30Perct
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotal30Perct;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotal30Perct = value;
            }
        }

        private System.Windows.Forms.TextBox _txtRentUnrealised;

        internal virtual System.Windows.Forms.TextBox txtRentUnrealised
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtRentUnrealised;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtRentUnrealised = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalBalance;

        internal virtual System.Windows.Forms.TextBox txtTotalBalance
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalBalance;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBalance = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTaxesPaidToLA;

        internal virtual System.Windows.Forms.TextBox txtTaxesPaidToLA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTaxesPaidToLA;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaidToLA = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalHousePropIncome;

        internal virtual System.Windows.Forms.TextBox txtTotalHousePropIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalHousePropIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = txtTotalHousePropIncome_TextChanged;
                var withEventsField__txtTotalHousePropIncome = _txtTotalHousePropIncome;
                if (withEventsField__txtTotalHousePropIncome != null)
                {
                    withEventsField__txtTotalHousePropIncome.TextChanged -= EventHandler;
                }

                _txtTotalHousePropIncome = value;
                withEventsField__txtTotalHousePropIncome = _txtTotalHousePropIncome;
                if (withEventsField__txtTotalHousePropIncome != null)
                {
                    withEventsField__txtTotalHousePropIncome.TextChanged += EventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtTotalBPlusC;

        internal virtual System.Windows.Forms.TextBox txtTotalBPlusC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalBPlusC;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBPlusC = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalHPIncome;

        internal virtual System.Windows.Forms.TextBox txtTotalHPIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalHPIncome;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalHPIncome = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage8;

        internal virtual System.Windows.Forms.TabPage TabPage8
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage8;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage8 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtNetTotalFromBP;

        internal virtual System.Windows.Forms.TextBox txtNetTotalFromBP
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtNetTotalFromBP;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNetTotalFromBP = value;
            }
        }

        private System.Windows.Forms.Label _Label270;

        internal virtual System.Windows.Forms.Label Label270
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label270;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label270 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage20;

        internal virtual System.Windows.Forms.TabPage TabPage20
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage20;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage20 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage17;

        internal virtual System.Windows.Forms.TabPage TabPage17
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage17;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage17 = value;
            }
        }

        private System.Windows.Forms.Label _Label271;

        internal virtual System.Windows.Forms.Label Label271
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label271;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label271 = value;
            }
        }

        private System.Windows.Forms.Label _Label170;

        internal virtual System.Windows.Forms.Label Label170
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label170;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label170 = value;
            }
        }

        private System.Windows.Forms.Label _Label169;

        internal virtual System.Windows.Forms.Label Label169
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label169;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label169 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage15;

        internal virtual System.Windows.Forms.TabPage TabPage15
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage15;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage15 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage16;

        internal virtual System.Windows.Forms.TabPage TabPage16
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage16;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage16 = value;
            }
        }

        private System.Windows.Forms.Label _Label108;

        internal virtual System.Windows.Forms.Label Label108
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label108;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label108 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalCG;

        internal virtual System.Windows.Forms.TextBox txtTotalCG
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalCG;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler = txtTotalCG_TextChanged;
                var withEventsField__txtTotalCG = _txtTotalCG;
                if (withEventsField__txtTotalCG != null)
                {
                    withEventsField__txtTotalCG.TextChanged -= EventHandler;
                }

                _txtTotalCG = value;
                withEventsField__txtTotalCG = _txtTotalCG;
                if (withEventsField__txtTotalCG != null)
                {
                    withEventsField__txtTotalCG.TextChanged += EventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label96;

        internal virtual System.Windows.Forms.Label Label96
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label96;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label96 = value;
            }
        }

        private System.Windows.Forms.Label _Label79;

        internal virtual System.Windows.Forms.Label Label79
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label79;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label79 = value;
            }
        }

        private System.Windows.Forms.Label _Label78;

        internal virtual System.Windows.Forms.Label Label78
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label78;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label78 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage7;

        internal virtual System.Windows.Forms.TabPage TabPage7
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage7;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage7 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage9;

        internal virtual System.Windows.Forms.TabPage TabPage9
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage9;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage9 = value;
            }
        }

        private System.Windows.Forms.Label _Label68;

        internal virtual System.Windows.Forms.Label Label68
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label68;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label68 = value;
            }
        }

        private System.Windows.Forms.Label _Label69;

        internal virtual System.Windows.Forms.Label Label69
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label69;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label69 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage23;

        internal virtual System.Windows.Forms.TabPage TabPage23
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage23;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage23 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtUD5;

        internal virtual System.Windows.Forms.TextBox txtUD5
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtUD5;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUD5 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtUD6;

        internal virtual System.Windows.Forms.TextBox txtUD6
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtUD6;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUD6 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtUD4;

        internal virtual System.Windows.Forms.TextBox txtUD4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtUD4;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUD4 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtUD3;

        internal virtual System.Windows.Forms.TextBox txtUD3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtUD3;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUD3 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtUD2;

        internal virtual System.Windows.Forms.TextBox txtUD2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtUD2;
            }

            [System.Diagnostics.DebuggerNonUserCode(), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUD2 = value;
            }
        }
    }
}
