namespace ElveTra
{
    public partial class frmITR4U_25 : System.Windows.Forms.Form
    {

        internal virtual System.Windows.Forms.Label Label125
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label125;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label125 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label20
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label20;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label20 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label126
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label126;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label126 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label47
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label47;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label47 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label50
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label50;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label50 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label74
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label74;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label74 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label115
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label115;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label115 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label91
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label91;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label91 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label89
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label89;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label89 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label127
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label127;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label127 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label129
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label129;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label129 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label93
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label93;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label93 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt87A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txt87A;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txt87A != null)
                {
                    _txt87A.TextChanged -= txt87A_TextChanged;
                }

                _txt87A = value;
                if (_txt87A != null)
                {
                    _txt87A.TextChanged += txt87A_TextChanged;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr44AE
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _spr44AE;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_spr44AE != null)
                {
                    _spr44AE.Advance -= spr44AE_Advance;
                    _spr44AE.Change -= spr44AE_Change;
                    _spr44AE.MouseDown -= spr44AE_MouseDown;
                }

                _spr44AE = value;
                if (_spr44AE != null)
                {
                    _spr44AE.Advance += spr44AE_Advance;
                    _spr44AE.Change += spr44AE_Change;
                    _spr44AE.MouseDown += spr44AE_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr44AE_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _spr44AE_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr44AE_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicPrint
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicPrint;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_PicPrint != null)
                {
                    _PicPrint.Click -= PicPrint_Click;
                    _PicPrint.MouseEnter -= PicPrint_MouseEnter;
                }

                _PicPrint = value;
                if (_PicPrint != null)
                {
                    _PicPrint.Click += PicPrint_Click;
                    _PicPrint.MouseEnter += PicPrint_MouseEnter;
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

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click -= PicFillFrmComputation_Click;
                    _PicFillFrmComputation.MouseEnter -= PicFillFrmComputation_MouseEnter;
                }

                _PicFillFrmComputation = value;
                if (_PicFillFrmComputation != null)
                {
                    _PicFillFrmComputation.Click += PicFillFrmComputation_Click;
                    _PicFillFrmComputation.MouseEnter += PicFillFrmComputation_MouseEnter;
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

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click -= PicValidateData_Click;
                    _PicValidateData.MouseEnter -= PicValidateData_MouseEnter;
                }

                _PicValidateData = value;
                if (_PicValidateData != null)
                {
                    _PicValidateData.Click += PicValidateData_Click;
                    _PicValidateData.MouseEnter += PicValidateData_MouseEnter;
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

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.MouseEnter -= PicUploadReturn_MouseEnter;
                    _PicUploadReturn.Click -= PicUploadReturn_Click;
                }

                _PicUploadReturn = value;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.MouseEnter += PicUploadReturn_MouseEnter;
                    _PicUploadReturn.Click += PicUploadReturn_Click;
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

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click -= PicImportJson_Click;
                    _PicImportJson.MouseEnter -= PicImportJson_MouseEnter;
                }

                _PicImportJson = value;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click += PicImportJson_Click;
                    _PicImportJson.MouseEnter += PicImportJson_MouseEnter;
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

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click -= PicGenerateJson_Click;
                    _PicGenerateJson.MouseEnter -= PicGenerateJson_MouseEnter;
                }

                _PicGenerateJson = value;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click += PicGenerateJson_Click;
                    _PicGenerateJson.MouseEnter += PicGenerateJson_MouseEnter;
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

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_PicPreview != null)
                {
                    _PicPreview.Click -= PicPreview_Click;
                    _PicPreview.MouseEnter -= PicPreview_MouseEnter;
                }

                _PicPreview = value;
                if (_PicPreview != null)
                {
                    _PicPreview.Click += PicPreview_Click;
                    _PicPreview.MouseEnter += PicPreview_MouseEnter;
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

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_PicSave != null)
                {
                    _PicSave.Click -= PicSave_Click;
                    _PicSave.MouseEnter -= PicSave_MouseEnter;
                }

                _PicSave = value;
                if (_PicSave != null)
                {
                    _PicSave.Click += PicSave_Click;
                    _PicSave.MouseEnter += PicSave_MouseEnter;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox picValidateJson
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _picValidateJson;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click -= picValidateJson_Click;
                    _picValidateJson.MouseEnter -= picValidateJson_MouseEnter;
                }

                _picValidateJson = value;
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click += picValidateJson_Click;
                    _picValidateJson.MouseEnter += picValidateJson_MouseEnter;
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

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.Click -= PicNonEReturnAckno_Click;
                    _PicNonEReturnAckno.MouseEnter -= PicNonEReturnAckno_MouseEnter;
                }

                _PicNonEReturnAckno = value;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.Click += PicNonEReturnAckno_Click;
                    _PicNonEReturnAckno.MouseEnter += PicNonEReturnAckno_MouseEnter;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label61
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label61;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label61 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAadharNo
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAadharNo;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAadharNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label81
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label81;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label81 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNoticeNo
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtNoticeNo;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNoticeNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label83
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label83;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label83 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSchBA;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance -= sprSchBA_Advance;
                    _sprSchBA.MouseDown -= sprSchBA_MouseDown;
                }

                _sprSchBA = value;
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance += sprSchBA_Advance;
                    _sprSchBA.MouseDown += sprSchBA_MouseDown;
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

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label79
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label79;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label79 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage8
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage8;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage8 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label60
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label60;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label60 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprValidation;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick -= sprValidation_CellClick;
                }

                _sprValidation = value;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick += sprValidation_CellClick;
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

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprValidation_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.ContextMenuStrip mnuOption
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mnuOption;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mnuOption = value;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuInsertRow
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mnuInsertRow;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click -= mnuInsertRow_Click;
                }

                _mnuInsertRow = value;
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click += mnuInsertRow_Click;
                }
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mnuDeleteRow;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_mnuDeleteRow != null)
                {
                    _mnuDeleteRow.Click -= mnuDeleteRow_Click;
                }

                _mnuDeleteRow = value;
                if (_mnuDeleteRow != null)
                {
                    _mnuDeleteRow.Click += mnuDeleteRow_Click;
                }
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mnuPreview;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click -= mnuPreview_Click;
                }

                _mnuPreview = value;
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click += mnuPreview_Click;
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

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click -= mnuPrint_Click;
                }

                _mnuPrint = value;
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click += mnuPrint_Click;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label49
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label49;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_Label49 != null)
                {
                    _Label49.Click -= Label49_Click;
                }

                _Label49 = value;
                if (_Label49 != null)
                {
                    _Label49.Click += Label49_Click;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDeduction
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtDeduction;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDeduction = value;
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicDSC
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicDSC;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_PicDSC != null)
                {
                    _PicDSC.Click -= PicDSC_Click;
                }

                _PicDSC = value;
                if (_PicDSC != null)
                {
                    _PicDSC.Click += PicDSC_Click;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label100
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label100;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label100 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label98
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label98;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label98 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotal44AE
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotal44AE;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotal44AE != null)
                {
                    _txtTotal44AE.TextChanged -= txtTotal44AE_TextChanged;
                }

                _txtTotal44AE = value;
                if (_txtTotal44AE != null)
                {
                    _txtTotal44AE.TextChanged += txtTotal44AE_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalaryInterestPaid
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSalaryInterestPaid;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSalaryInterestPaid != null)
                {
                    _txtSalaryInterestPaid.TextChanged -= txtSalaryInterestPaid_TextChanged;
                }

                _txtSalaryInterestPaid = value;
                if (_txtSalaryInterestPaid != null)
                {
                    _txtSalaryInterestPaid.TextChanged += txtSalaryInterestPaid_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label57
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label57;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label57 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotAdvTxAmt
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotAdvTxAmt;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAdvTxAmt = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTaxPayment
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprTaxPayment;
            }

            [System.Diagnostics.DebuggerNonUserCode(),
            System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprTaxPayment != null)
                {
                    _sprTaxPayment.Change -= sprTaxPayment_Change;
                    _sprTaxPayment.EditChange -= sprTaxPayment_EditChange;
                    _sprTaxPayment.Advance -= sprTaxPayment_Advance;
                    _sprTaxPayment.MouseDown -= sprTaxPayment_MouseDown;
                }

                _sprTaxPayment = value;
                if (_sprTaxPayment != null)
                {
                    _sprTaxPayment.Change += sprTaxPayment_Change;
                    _sprTaxPayment.EditChange += sprTaxPayment_EditChange;
                    _sprTaxPayment.Advance += sprTaxPayment_Advance;
                    _sprTaxPayment.MouseDown += sprTaxPayment_MouseDown;
                }
            }
        }
    }
}
