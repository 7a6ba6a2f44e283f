using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4_24 : Form
    {

        internal virtual Label Label125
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

        internal virtual Label Label20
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

        internal virtual Label Label47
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

        internal virtual Label Label50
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

        internal virtual Label Label74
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

        internal virtual Label Label115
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

        internal virtual Label Label91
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

        internal virtual Label Label89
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

        internal virtual Label Label129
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

        internal virtual Label Label93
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

        internal virtual TextBox txt87A
        {
            get
            {
                return _txt87A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txt87A_TextChanged);
                if (_txt87A != null)
                {
                    _txt87A.TextChanged -= value1;
                }

                _txt87A = value;
                if (_txt87A != null)
                {
                    _txt87A.TextChanged += value1;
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
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(spr44AE_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(spr44AE_Change);
                MouseEventHandler value3 = new MouseEventHandler(spr44AE_MouseDown);
                FarPoint.Win.Spread.FpSpread tempSpr44AE = _spr44AE;
                if (tempSpr44AE != null)
                {
                    tempSpr44AE.Advance -= value1;
                    tempSpr44AE.Change -= value2;
                    tempSpr44AE.MouseDown -= value3;
                }

                _spr44AE = value;
                tempSpr44AE = _spr44AE;
                if (tempSpr44AE != null)
                {
                    tempSpr44AE.Advance += value1;
                    tempSpr44AE.Change += value2;
                    tempSpr44AE.MouseDown += value3;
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

        internal virtual PictureBox PicPrint
        {
            get
            {
                return _PicPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(PicPrint_Click);
                EventHandler value2 = new EventHandler(PicPrint_MouseEnter);
                if (_PicPrint != null)
                {
                    _PicPrint.Click -= value1;
                    _PicPrint.MouseEnter -= value2;
                }

                _PicPrint = value;
                if (_PicPrint != null)
                {
                    _PicPrint.Click += value1;
                    _PicPrint.MouseEnter += value2;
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
                EventHandler value1 = new EventHandler(PicFillFrmComputation_Click);
                EventHandler value2 = new EventHandler(PicFillFrmComputation_MouseEnter);
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click -= value1;
                    _PicFillFrmComputation.MouseEnter -= value2;
                }

                _PicFillFrmComputation = value;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click += value1;
                    _PicFillFrmComputation.MouseEnter += value2;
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
                EventHandler value1 = new EventHandler(PicValidateData_Click);
                EventHandler value2 = new EventHandler(PicValidateData_MouseEnter);
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click -= value1;
                    _PicValidateData.MouseEnter -= value2;
                }

                _PicValidateData = value;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click += value1;
                    _PicValidateData.MouseEnter += value2;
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
                EventHandler value1 = new EventHandler(PicUploadReturn_MouseEnter);
                EventHandler value2 = new EventHandler(PicUploadReturn_Click);
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.MouseEnter -= value1;
                    _PicUploadReturn.Click -= value2;
                }

                _PicUploadReturn = value;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.MouseEnter += value1;
                    _PicUploadReturn.Click += value2;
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
                EventHandler value1 = new EventHandler(PicImportJson_Click);
                EventHandler value2 = new EventHandler(PicImportJson_MouseEnter);
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click -= value1;
                    _PicImportJson.MouseEnter -= value2;
                }

                _PicImportJson = value;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click += value1;
                    _PicImportJson.MouseEnter += value2;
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
                EventHandler value1 = new EventHandler(PicGenerateJson_Click);
                EventHandler value2 = new EventHandler(PicGenerateJson_MouseEnter);
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click -= value1;
                    _PicGenerateJson.MouseEnter -= value2;
                }

                _PicGenerateJson = value;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click += value1;
                    _PicGenerateJson.MouseEnter += value2;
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
                EventHandler value1 = new EventHandler(PicPreview_Click);
                EventHandler value2 = new EventHandler(PicPreview_MouseEnter);
                if (_PicPreview != null)
                {
                    _PicPreview.Click -= value1;
                    _PicPreview.MouseEnter -= value2;
                }

                _PicPreview = value;
                if (_PicPreview != null)
                {
                    _PicPreview.Click += value1;
                    _PicPreview.MouseEnter += value2;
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
                EventHandler value1 = new EventHandler(PicSave_Click);
                EventHandler value2 = new EventHandler(PicSave_MouseEnter);
                if (_PicSave != null)
                {
                    _PicSave.Click -= value1;
                    _PicSave.MouseEnter -= value2;
                }

                _PicSave = value;
                if (_PicSave != null)
                {
                    _PicSave.Click += value1;
                    _PicSave.MouseEnter += value2;
                }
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
                EventHandler value1 = new EventHandler(picValidateJson_Click);
                EventHandler value2 = new EventHandler(picValidateJson_MouseEnter);
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click -= value1;
                    _picValidateJson.MouseEnter -= value2;
                }

                _picValidateJson = value;
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click += value1;
                    _picValidateJson.MouseEnter += value2;
                }
            }
        }

        internal virtual PictureBox PicNonEReturnAckno
        {
            get
            {
                return _PicNonEReturnAckno;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(PicNonEReturnAckno_Click);
                EventHandler value2 = new EventHandler(PicNonEReturnAckno_MouseEnter);
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.Click -= value1;
                    _PicNonEReturnAckno.MouseEnter -= value2;
                }

                _PicNonEReturnAckno = value;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.Click += value1;
                    _PicNonEReturnAckno.MouseEnter += value2;
                }
            }
        }

        internal virtual Label Label61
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

        internal virtual TextBox txtAadharNo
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

        internal virtual Label Label81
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

        internal virtual TextBox txtNoticeNo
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

        internal virtual Label Label83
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
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchBA_Advance);
                MouseEventHandler value2 = new MouseEventHandler(sprSchBA_MouseDown);
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance -= value1;
                    _sprSchBA.MouseDown -= value2;
                }

                _sprSchBA = value;
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance += value1;
                    _sprSchBA.MouseDown += value2;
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

        internal virtual Label Label60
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
                FarPoint.Win.Spread.CellClickEventHandler value1 = new FarPoint.Win.Spread.CellClickEventHandler(sprValidation_CellClick);
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick -= value1;
                }

                _sprValidation = value;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick += value1;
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

        internal virtual ContextMenuStrip mnuOption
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

        internal virtual ToolStripMenuItem mnuInsertRow
        {
            get
            {
                return _mnuInsertRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(mnuInsertRow_Click);
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click -= value1;
                }

                _mnuInsertRow = value;
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click += value1;
                }
            }
        }

        internal virtual ToolStripMenuItem mnuDeleteRow
        {
            get
            {
                return _mnuDeleteRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(mnuDeleteRow_Click);
                if (_mnuDeleteRow != null)
                {
                    _mnuDeleteRow.Click -= value1;
                }

                _mnuDeleteRow = value;
                if (_mnuDeleteRow != null)
                {
                    _mnuDeleteRow.Click += value1;
                }
            }
        }

        internal virtual ToolStripMenuItem mnuPreview
        {
            get
            {
                return _mnuPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(mnuPreview_Click);
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click -= value1;
                }

                _mnuPreview = value;
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click += value1;
                }
            }
        }

        internal virtual ToolStripMenuItem mnuPrint
        {
            get
            {
                return _mnuPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(mnuPrint_Click);
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click -= value1;
                }

                _mnuPrint = value;
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click += value1;
                }
            }
        }

        internal virtual Label Label49
        {
            get
            {
                return _Label49;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(Label49_Click);
                if (_Label49 != null)
                {
                    _Label49.Click -= value1;
                }

                _Label49 = value;
                if (_Label49 != null)
                {
                    _Label49.Click += value1;
                }
            }
        }

        internal virtual TextBox txtDeduction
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

        internal virtual PictureBox PicDSC
        {
            get
            {
                return _PicDSC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(PicDSC_Click);
                if (_PicDSC != null)
                {
                    _PicDSC.Click -= value1;
                }

                _PicDSC = value;
                if (_PicDSC != null)
                {
                    _PicDSC.Click += value1;
                }
            }
        }

        internal virtual Label Label100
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

        internal virtual Label Label98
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

        internal virtual TextBox txtTotal44AE
        {
            get
            {
                return _txtTotal44AE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtTotal44AE_TextChanged);
                if (_txtTotal44AE != null)
                {
                    _txtTotal44AE.TextChanged -= value1;
                }

                _txtTotal44AE = value;
                if (_txtTotal44AE != null)
                {
                    _txtTotal44AE.TextChanged += value1;
                }
            }
        }

        internal virtual TextBox txtSalaryInterestPaid
        {
            get
            {
                return _txtSalaryInterestPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(txtSalaryInterestPaid_TextChanged);
                if (_txtSalaryInterestPaid != null)
                {
                    _txtSalaryInterestPaid.TextChanged -= value1;
                }

                _txtSalaryInterestPaid = value;
                if (_txtSalaryInterestPaid != null)
                {
                    _txtSalaryInterestPaid.TextChanged += value1;
                }
            }
        }

        internal virtual Label Label57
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

        internal virtual TextBox txtTotAdvTxAmt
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
                FarPoint.Win.Spread.ChangeEventHandler value1 = new FarPoint.Win.Spread.ChangeEventHandler(sprTaxPayment_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTaxPayment_EditChange);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(sprTaxPayment_Advance);
                MouseEventHandler value4 = new MouseEventHandler(sprTaxPayment_MouseDown);
                if (_sprTaxPayment != null)
                {
                    _sprTaxPayment.Change -= value1;
                    _sprTaxPayment.EditChange -= value2;
                    _sprTaxPayment.Advance -= value3;
                    _sprTaxPayment.MouseDown -= value4;
                }

                _sprTaxPayment = value;
                if (_sprTaxPayment != null)
                {
                    _sprTaxPayment.Change += value1;
                    _sprTaxPayment.EditChange += value2;
                    _sprTaxPayment.Advance += value3;
                    _sprTaxPayment.MouseDown += value4;
                }
            }
        }
    }
}
