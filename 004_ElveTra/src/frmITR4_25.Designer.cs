using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium;

namespace ElveTra
{
    public partial class frmITR4_25
    {
        internal virtual System.Windows.Forms.Label Label125
        {
            get
            {
                return _Label125;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label125 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label20
        {
            get
            {
                return _Label20;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label20 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label126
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

        internal virtual System.Windows.Forms.Label Label47
        {
            get
            {
                return _Label47;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label47 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label50
        {
            get
            {
                return _Label50;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label50 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label74
        {
            get
            {
                return _Label74;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label74 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label115
        {
            get
            {
                return _Label115;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label115 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label91
        {
            get
            {
                return _Label91;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label91 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label89
        {
            get
            {
                return _Label89;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label89 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label127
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

        internal virtual System.Windows.Forms.Label Label129
        {
            get
            {
                return _Label129;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label129 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label93
        {
            get
            {
                return _Label93;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label93 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txt87A
        {
            get
            {
                return _txt87A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txt87A_TextChanged;
                var withEventsField__txt87A = _txt87A;
                if (withEventsField__txt87A != null)
                {
                    withEventsField__txt87A.TextChanged -= obj;
                }

                _txt87A = value;
                withEventsField__txt87A = _txt87A;
                if (withEventsField__txt87A != null)
                {
                    withEventsField__txt87A.TextChanged += obj;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr44AE
        {
            get
            {
                return _spr44AE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler obj = spr44AE_Advance;
                ChangeEventHandler obj2 = spr44AE_Change;
                MouseEventHandler obj3 = spr44AE_MouseDown;

                var withEventsField__spr44AE = _spr44AE;
                if (withEventsField__spr44AE is object)
                {
                    withEventsField__spr44AE.Advance -= obj;
                    withEventsField__spr44AE.Change -= obj2;
                    ((Control)withEventsField__spr44AE).MouseDown -= obj3;
                }

                _spr44AE = value;
                withEventsField__spr44AE = _spr44AE;
                if (withEventsField__spr44AE is object)
                {
                    withEventsField__spr44AE.Advance += obj;
                    withEventsField__spr44AE.Change += obj2;
                    ((Control)withEventsField__spr44AE).MouseDown += obj3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr44AE_Sheet1
        {
            get
            {
                return _spr44AE_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr44AE_Sheet1 = value;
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
                EventHandler obj = PicPrint_Click;
                EventHandler obj2 = PicPrint_MouseEnter;
                var withEventsField__PicPrint = _PicPrint;
                if (withEventsField__PicPrint is object)
                {
                    withEventsField__PicPrint.Click -= obj;
                    withEventsField__PicPrint.MouseEnter -= obj2;
                }

                _PicPrint = value;
                withEventsField__PicPrint = _PicPrint;
                if (withEventsField__PicPrint is object)
                {
                    withEventsField__PicPrint.Click += obj;
                    withEventsField__PicPrint.MouseEnter += obj2;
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
                EventHandler obj = PicFillFrmComputation_Click;
                EventHandler obj2 = PicFillFrmComputation_MouseEnter;
                var withEventsField__PicFillFrmComputation = _PicFillFrmComputation;
                if (withEventsField__PicFillFrmComputation is object)
                {
                    withEventsField__PicFillFrmComputation.Click -= obj;
                    withEventsField__PicFillFrmComputation.MouseEnter -= obj2;
                }

                _PicFillFrmComputation = value;
                withEventsField__PicFillFrmComputation = _PicFillFrmComputation;
                if (withEventsField__PicFillFrmComputation is object)
                {
                    withEventsField__PicFillFrmComputation.Click += obj;
                    withEventsField__PicFillFrmComputation.MouseEnter += obj2;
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
                EventHandler obj = PicValidateData_Click;
                EventHandler obj2 = PicValidateData_MouseEnter;
                var withEventsField__PicValidateData = _PicValidateData;
                if (withEventsField__PicValidateData is object)
                {
                    withEventsField__PicValidateData.Click -= obj;
                    withEventsField__PicValidateData.MouseEnter -= obj2;
                }

                _PicValidateData = value;
                withEventsField__PicValidateData = _PicValidateData;
                if (withEventsField__PicValidateData is object)
                {
                    withEventsField__PicValidateData.Click += obj;
                    withEventsField__PicValidateData.MouseEnter += obj2;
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
                EventHandler obj = PicUploadReturn_MouseEnter;
                EventHandler obj2 = PicUploadReturn_Click;
                var withEventsField__PicUploadReturn = _PicUploadReturn;
                if (withEventsField__PicUploadReturn is object)
                {
                    withEventsField__PicUploadReturn.MouseEnter -= obj;
                    withEventsField__PicUploadReturn.Click -= obj2;
                }

                _PicUploadReturn = value;
                withEventsField__PicUploadReturn = _PicUploadReturn;
                if (withEventsField__PicUploadReturn is object)
                {
                    withEventsField__PicUploadReturn.MouseEnter += obj;
                    withEventsField__PicUploadReturn.Click += obj2;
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
                EventHandler obj = PicImportJson_Click;
                EventHandler obj2 = PicImportJson_MouseEnter;
                var withEventsField__PicImportJson = _PicImportJson;
                if (withEventsField__PicImportJson is object)
                {
                    withEventsField__PicImportJson.Click -= obj;
                    withEventsField__PicImportJson.MouseEnter -= obj2;
                }

                _PicImportJson = value;
                withEventsField__PicImportJson = _PicImportJson;
                if (withEventsField__PicImportJson is object)
                {
                    withEventsField__PicImportJson.Click += obj;
                    withEventsField__PicImportJson.MouseEnter += obj2;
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
                EventHandler obj = PicGenerateJson_Click;
                EventHandler obj2 = PicGenerateJson_MouseEnter;
                var withEventsField__PicGenerateJson = _PicGenerateJson;
                if (withEventsField__PicGenerateJson is object)
                {
                    withEventsField__PicGenerateJson.Click -= obj;
                    withEventsField__PicGenerateJson.MouseEnter -= obj2;
                }

                _PicGenerateJson = value;
                withEventsField__PicGenerateJson = _PicGenerateJson;
                if (withEventsField__PicGenerateJson is object)
                {
                    withEventsField__PicGenerateJson.Click += obj;
                    withEventsField__PicGenerateJson.MouseEnter += obj2;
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
                EventHandler obj = PicPreview_Click;
                EventHandler obj2 = PicPreview_MouseEnter;
                var withEventsField__PicPreview = _PicPreview;
                if (withEventsField__PicPreview is object)
                {
                    withEventsField__PicPreview.Click -= obj;
                    withEventsField__PicPreview.MouseEnter -= obj2;
                }

                _PicPreview = value;
                withEventsField__PicPreview = _PicPreview;
                if (withEventsField__PicPreview is object)
                {
                    withEventsField__PicPreview.Click += obj;
                    withEventsField__PicPreview.MouseEnter += obj2;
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
                EventHandler obj = PicSave_Click;
                EventHandler obj2 = PicSave_MouseEnter;
                var withEventsField__PicSave = _PicSave;
                if (withEventsField__PicSave is object)
                {
                    withEventsField__PicSave.Click -= obj;
                    withEventsField__PicSave.MouseEnter -= obj2;
                }

                _PicSave = value;
                withEventsField__PicSave = _PicSave;
                if (withEventsField__PicSave is object)
                {
                    withEventsField__PicSave.Click += obj;
                    withEventsField__PicSave.MouseEnter += obj2;
                }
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
                EventHandler obj = picValidateJson_Click;
                EventHandler obj2 = picValidateJson_MouseEnter;
                var withEventsField__picValidateJson = _picValidateJson;
                if (withEventsField__picValidateJson is object)
                {
                    withEventsField__picValidateJson.Click -= obj;
                    withEventsField__picValidateJson.MouseEnter -= obj2;
                }

                _picValidateJson = value;
                withEventsField__picValidateJson = _picValidateJson;
                if (withEventsField__picValidateJson is object)
                {
                    withEventsField__picValidateJson.Click += obj;
                    withEventsField__picValidateJson.MouseEnter += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno
        {
            get
            {
                return _PicNonEReturnAckno;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = PicNonEReturnAckno_Click;
                EventHandler obj2 = PicNonEReturnAckno_MouseEnter;
                var withEventsField__PicNonEReturnAckno = _PicNonEReturnAckno;
                if (withEventsField__PicNonEReturnAckno is object)
                {
                    withEventsField__PicNonEReturnAckno.Click -= obj;
                    withEventsField__PicNonEReturnAckno.MouseEnter -= obj2;
                }

                _PicNonEReturnAckno = value;
                withEventsField__PicNonEReturnAckno = _PicNonEReturnAckno;
                if (withEventsField__PicNonEReturnAckno is object)
                {
                    withEventsField__PicNonEReturnAckno.Click += obj;
                    withEventsField__PicNonEReturnAckno.MouseEnter += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label61
        {
            get
            {
                return _Label61;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label61 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAadharNo
        {
            get
            {
                return _txtAadharNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAadharNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label81
        {
            get
            {
                return _Label81;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label81 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNoticeNo
        {
            get
            {
                return _txtNoticeNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNoticeNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label83
        {
            get
            {
                return _Label83;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label83 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            get
            {
                return _sprSchBA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler obj = sprSchBA_Advance;
                MouseEventHandler obj2 = sprSchBA_MouseDown;
                var withEventsField__sprSchBA = _sprSchBA;
                if (withEventsField__sprSchBA is object)
                {
                    withEventsField__sprSchBA.Advance -= obj;
                    ((Control)withEventsField__sprSchBA).MouseDown -= obj2;
                }

                _sprSchBA = value;
                withEventsField__sprSchBA = _sprSchBA;
                if (withEventsField__sprSchBA is object)
                {
                    withEventsField__sprSchBA.Advance += obj;
                    ((Control)withEventsField__sprSchBA).MouseDown += obj2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            get
            {
                return _sprSchBA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBA_Sheet1 = value;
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

        internal virtual System.Windows.Forms.Label Label60
        {
            get
            {
                return _Label60;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label60 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            get
            {
                return _sprValidation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                CellClickEventHandler obj = sprValidation_CellClick;
                var withEventsField__sprValidation = _sprValidation;
                if (withEventsField__sprValidation is object)
                {
                    withEventsField__sprValidation.CellClick -= obj;
                }

                _sprValidation = value;
                withEventsField__sprValidation = _sprValidation;
                if (withEventsField__sprValidation is object)
                {
                    withEventsField__sprValidation.CellClick += obj;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            get
            {
                return _sprValidation_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprValidation_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.ContextMenuStrip mnuOption
        {
            get
            {
                return _mnuOption;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mnuOption = value;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuInsertRow
        {
            get
            {
                return _mnuInsertRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = mnuInsertRow_Click;
                var withEventsField__mnuInsertRow = _mnuInsertRow;
                if (withEventsField__mnuInsertRow is object)
                {
                    withEventsField__mnuInsertRow.Click -= obj;
                }

                _mnuInsertRow = value;
                withEventsField__mnuInsertRow = _mnuInsertRow;
                if (withEventsField__mnuInsertRow is object)
                {
                    withEventsField__mnuInsertRow.Click += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
        {
            get
            {
                return _mnuDeleteRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = mnuDeleteRow_Click;
                var withEventsField__mnuDeleteRow = _mnuDeleteRow;
                if (withEventsField__mnuDeleteRow is object)
                {
                    withEventsField__mnuDeleteRow.Click -= obj;
                }

                _mnuDeleteRow = value;
                withEventsField__mnuDeleteRow = _mnuDeleteRow;
                if (withEventsField__mnuDeleteRow is object)
                {
                    withEventsField__mnuDeleteRow.Click += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
        {
            get
            {
                return _mnuPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = mnuPreview_Click;
                var withEventsField__mnuPreview = _mnuPreview;
                if (withEventsField__mnuPreview is object)
                {
                    withEventsField__mnuPreview.Click -= obj;
                }

                _mnuPreview = value;
                withEventsField__mnuPreview = _mnuPreview;
                if (withEventsField__mnuPreview is object)
                {
                    withEventsField__mnuPreview.Click += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint
        {
            get
            {
                return _mnuPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = mnuPrint_Click;
                var withEventsField__mnuPrint = _mnuPrint;
                if (withEventsField__mnuPrint is object)
                {
                    withEventsField__mnuPrint.Click -= obj;
                }

                _mnuPrint = value;
                withEventsField__mnuPrint = _mnuPrint;
                if (withEventsField__mnuPrint is object)
                {
                    withEventsField__mnuPrint.Click += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label49
        {
            get
            {
                return _Label49;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = Label49_Click;
                var withEventsField__Label49 = _Label49;
                if (withEventsField__Label49 is object)
                {
                    withEventsField__Label49.Click -= obj;
                }

                _Label49 = value;
                withEventsField__Label49 = _Label49;
                if (withEventsField__Label49 is object)
                {
                    withEventsField__Label49.Click += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeduction
        {
            get
            {
                return _txtDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeduction = value;
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicDSC
        {
            get
            {
                return _PicDSC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = PicDSC_Click;
                var withEventsField__PicDSC = _PicDSC;
                if (withEventsField__PicDSC is object)
                {
                    withEventsField__PicDSC.Click -= obj;
                }

                _PicDSC = value;
                withEventsField__PicDSC = _PicDSC;
                if (withEventsField__PicDSC is object)
                {
                    withEventsField__PicDSC.Click += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label100
        {
            get
            {
                return _Label100;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label100 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label98
        {
            get
            {
                return _Label98;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label98 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotal44AE
        {
            get
            {
                return _txtTotal44AE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtTotal44AE_TextChanged;
                var withEventsField__txtTotal44AE = _txtTotal44AE;
                if (withEventsField__txtTotal44AE is object)
                {
                    withEventsField__txtTotal44AE.TextChanged -= obj;
                }

                _txtTotal44AE = value;
                withEventsField__txtTotal44AE = _txtTotal44AE;
                if (withEventsField__txtTotal44AE is object)
                {
                    withEventsField__txtTotal44AE.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalaryInterestPaid
        {
            get
            {
                return _txtSalaryInterestPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtSalaryInterestPaid_TextChanged;
                var withEventsField__txtSalaryInterestPaid = _txtSalaryInterestPaid;
                if (withEventsField__txtSalaryInterestPaid is object)
                {
                    withEventsField__txtSalaryInterestPaid.TextChanged -= obj;
                }

                _txtSalaryInterestPaid = value;
                withEventsField__txtSalaryInterestPaid = _txtSalaryInterestPaid;
                if (withEventsField__txtSalaryInterestPaid is object)
                {
                    withEventsField__txtSalaryInterestPaid.TextChanged += obj;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label57
        {
            get
            {
                return _Label57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label57 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotAdvTxAmt
        {
            get
            {
                return _txtTotAdvTxAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAdvTxAmt = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTaxPayment
        {
            get
            {
                return _sprTaxPayment;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler obj = sprTaxPayment_Change;
                EditorNotifyEventHandler obj2 = sprTaxPayment_EditChange;
                AdvanceEventHandler obj3 = sprTaxPayment_Advance;
                MouseEventHandler obj4 = sprTaxPayment_MouseDown;
                var withEventsField__sprTaxPayment = _sprTaxPayment;
                if (withEventsField__sprTaxPayment is object)
                {
                    withEventsField__sprTaxPayment.Change -= obj;
                    withEventsField__sprTaxPayment.EditChange -= obj2;
                    withEventsField__sprTaxPayment.Advance -= obj3;
                    ((Control)withEventsField__sprTaxPayment).MouseDown -= obj4;
                }

                _sprTaxPayment = value;
                withEventsField__sprTaxPayment = _sprTaxPayment;
                if (withEventsField__sprTaxPayment is object)
                {
                    withEventsField__sprTaxPayment.Change += obj;
                    withEventsField__sprTaxPayment.EditChange += obj2;
                    withEventsField__sprTaxPayment.Advance += obj3;
                    ((Control)withEventsField__sprTaxPayment).MouseDown += obj4;
                }
            }
        }
    }
}
