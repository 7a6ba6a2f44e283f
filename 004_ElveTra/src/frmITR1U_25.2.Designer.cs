using System;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR1U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.PictureBox picValidateJson
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _picValidateJson;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = picValidateJson_Click;
                EventHandler eventHandler1 = picValidateJson_MouseEnter;
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click -= eventHandler;
                    _picValidateJson.MouseEnter -= eventHandler1;
                }
                _picValidateJson = value;
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click += eventHandler;
                    _picValidateJson.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicFillFrmComputation;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicFillFrmComputation_Click;
                EventHandler eventHandler1 = PicFillFrmComputation_MouseEnter;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click -= eventHandler;
                    _PicFillFrmComputation.MouseEnter -= eventHandler1;
                }
                _PicFillFrmComputation = value;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click += eventHandler;
                    _PicFillFrmComputation.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicNonEReturnAckno;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicNonEReturnAckno_MouseEnter;
                EventHandler eventHandler1 = PicNonEReturnAckno_Click;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.MouseEnter -= eventHandler;
                    _PicNonEReturnAckno.Click -= eventHandler1;
                }
                _PicNonEReturnAckno = value;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.MouseEnter += eventHandler;
                    _PicNonEReturnAckno.Click += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicValidateData
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicValidateData;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicValidateData_Click;
                EventHandler eventHandler1 = PicValidateData_MouseEnter;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click -= eventHandler;
                    _PicValidateData.MouseEnter -= eventHandler1;
                }
                _PicValidateData = value;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click += eventHandler;
                    _PicValidateData.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicUploadReturn
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicUploadReturn;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicUploadReturn_MouseEnter;
                EventHandler eventHandler1 = PicUploadReturn_Click;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.MouseEnter -= eventHandler;
                    _PicUploadReturn.Click -= eventHandler1;
                }
                _PicUploadReturn = value;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.MouseEnter += eventHandler;
                    _PicUploadReturn.Click += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicImportJson
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicImportJson;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicImportJson_Click;
                EventHandler eventHandler1 = PicImportJson_MouseEnter;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click -= eventHandler;
                    _PicImportJson.MouseEnter -= eventHandler1;
                }
                _PicImportJson = value;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click += eventHandler;
                    _PicImportJson.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicGenerateJson
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicGenerateJson;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicGenerateJson_Click;
                EventHandler eventHandler1 = PicGenerateJson_MouseEnter;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click -= eventHandler;
                    _PicGenerateJson.MouseEnter -= eventHandler1;
                }
                _PicGenerateJson = value;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click += eventHandler;
                    _PicGenerateJson.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicPreview
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicPreview;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicPreview_Click;
                EventHandler eventHandler1 = PicPreview_MouseEnter;
                if (_PicPreview != null)
                {
                    _PicPreview.Click -= eventHandler;
                    _PicPreview.MouseEnter -= eventHandler1;
                }
                _PicPreview = value;
                if (_PicPreview != null)
                {
                    _PicPreview.Click += eventHandler;
                    _PicPreview.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicSave
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicSave;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicSave_Click;
                EventHandler eventHandler1 = PicSave_MouseEnter;
                if (_PicSave != null)
                {
                    _PicSave.Click -= eventHandler;
                    _PicSave.MouseEnter -= eventHandler1;
                }
                _PicSave = value;
                if (_PicSave != null)
                {
                    _PicSave.Click += eventHandler;
                    _PicSave.MouseEnter += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprValidation;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.CellClickEventHandler eventHandler = sprValidation_CellClick;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick -= eventHandler;
                }

                _sprValidation = value;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick += eventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprValidation_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprValidation_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label125
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label125;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label125 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblAdhar
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblAdhar;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblAdhar = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAadharNo
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAadharNo;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtAadharNo_Leave;
                if (_txtAadharNo != null)
                {
                    _txtAadharNo.Leave -= eventHandler;
                }

                _txtAadharNo = value;
                if (_txtAadharNo != null)
                {
                    _txtAadharNo.Leave += eventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchBA;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprSchBA_Advance;
                System.Windows.Forms.MouseEventHandler eventHandler1 = sprSchBA_MouseDown;
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance -= eventHandler;
                    _sprSchBA.MouseDown -= eventHandler1;
                }
                _sprSchBA = value;
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance += eventHandler;
                    _sprSchBA.MouseDown += eventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchBA_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label66
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label66;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNoticeNumber
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtNoticeNumber;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNoticeNumber = value;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mnuPreview;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = mnuPreview_Click;
                System.Windows.Forms.MouseEventHandler eventHandler1 = mnuPreview_MouseDown;
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click -= eventHandler;
                    _mnuPreview.MouseDown -= eventHandler1;
                }

                _mnuPreview = value;
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click += eventHandler;
                    _mnuPreview.MouseDown += eventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mnuPrint;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = mnuPrint_Click;
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click -= eventHandler;
                }

                _mnuPrint = value;
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label92
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label92;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = Label92_Click;
                if (_Label92 != null)
                {
                    _Label92.Click -= eventHandler;
                }

                _Label92 = value;
                if (_Label92 != null)
                {
                    _Label92.Click += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Button btnNext
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnNext;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = btnNext_Click;
                if (_btnNext != null)
                {
                    _btnNext.Click -= eventHandler;
                }

                _btnNext = value;
                if (_btnNext != null)
                {
                    _btnNext.Click += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Button btnPrev
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnPrev;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = btnPrev_Click;
                if (_btnPrev != null)
                {
                    _btnPrev.Click -= eventHandler;
                }

                _btnPrev = value;
                if (_btnPrev != null)
                {
                    _btnPrev.Click += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTCSPaid
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTCSPaid;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTCSPaid_TextChanged;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged -= eventHandler;
                }

                _txtTCSPaid = value;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label94
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label94;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label94 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblDITLogin
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblDITLogin;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = lblDITLogin_Click;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click -= eventHandler;
                }

                _lblDITLogin = value;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click += eventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprExemptIncome
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprExemptIncome;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprExemptIncome_Advance;
                System.Windows.Forms.MouseEventHandler eventHandler1 = sprExemptIncome_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler eventHandler2 = sprExemptIncome_Change;
                EventHandler eventHandler3 = sprExemptIncome_Enter;
                EventHandler eventHandler4 = sprExemptIncome_Leave;
                if (_sprExemptIncome != null)
                {
                    _sprExemptIncome.Advance -= eventHandler;
                    _sprExemptIncome.MouseDown -= eventHandler1;
                    _sprExemptIncome.Change -= eventHandler2;
                    _sprExemptIncome.Enter -= eventHandler3;
                    _sprExemptIncome.Leave -= eventHandler4;
                }
                _sprExemptIncome = value;
                if (_sprExemptIncome != null)
                {
                    _sprExemptIncome.Advance += eventHandler;
                    _sprExemptIncome.MouseDown += eventHandler1;
                    _sprExemptIncome.Change += eventHandler2;
                    _sprExemptIncome.Enter += eventHandler3;
                    _sprExemptIncome.Leave += eventHandler4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprExemptIncome_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprExemptIncome_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprExemptIncome_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprPreviewTDS
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprPreviewTDS;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprPreviewTDS = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprPreviewTDS_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprPreviewTDS_Sheet1;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprPreviewTDS_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label98
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label98;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label98 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAadharId
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAadharId;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAadharId = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInterest234F
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtInterest234F;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtInterest234C_TextChanged;
                if (_txtInterest234F != null)
                {
                    _txtInterest234F.TextChanged -= eventHandler;
                }

                _txtInterest234F = value;
                if (_txtInterest234F != null)
                {
                    _txtInterest234F.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label90
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label90;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label90 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage8
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage8;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage8 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label105
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label105;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label105 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label104
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label104;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label104 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label102
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label102;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label102 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label101
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label101;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label101 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label100
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label100;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label100 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label64
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label64;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label64 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label106
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label106;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label106 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalAllow
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSalAllow;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSal_TextChanged;
                if (_txtSalAllow != null)
                {
                    _txtSalAllow.TextChanged -= eventHandler;
                }

                _txtSalAllow = value;
                if (_txtSalAllow != null)
                {
                    _txtSalAllow.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalPer
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSalPer;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSal_TextChanged;
                if (_txtSalPer != null)
                {
                    _txtSalPer.TextChanged -= eventHandler;
                }

                _txtSalPer = value;
                if (_txtSalPer != null)
                {
                    _txtSalPer.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSal16iaDed
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSal16iaDed;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSalNet_TextChanged;
                if (_txtSal16iaDed != null)
                {
                    _txtSal16iaDed.TextChanged -= eventHandler;
                }

                _txtSal16iaDed = value;
                if (_txtSal16iaDed != null)
                {
                    _txtSal16iaDed.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtHPRent
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtHPRent;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtHPRent_TextChanged;
                if (_txtHPRent != null)
                {
                    _txtHPRent.TextChanged -= eventHandler;
                }

                _txtHPRent = value;
                if (_txtHPRent != null)
                {
                    _txtHPRent.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSal
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSal;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSal_TextChanged;
                if (_txtSal != null)
                {
                    _txtSal.TextChanged -= eventHandler;
                }

                _txtSal = value;
                if (_txtSal != null)
                {
                    _txtSal.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label112
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label112;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label112 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label111
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label111;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label111 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label110
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label110;
            }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label110 = value;
            }
        }
    }
}
