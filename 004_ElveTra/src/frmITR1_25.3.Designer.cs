using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR1_25 : System.Windows.Forms.Form
    {
        internal virtual global::System.Windows.Forms.PictureBox picValidateJson
        {
            get { return _picValidateJson; }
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

        internal virtual global::System.Windows.Forms.PictureBox PicFillFrmComputation
        {
            get { return _PicFillFrmComputation; }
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

        internal virtual global::System.Windows.Forms.PictureBox PicNonEReturnAckno
        {
            get { return _PicNonEReturnAckno; }
            set
            {
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.MouseEnter -= PicNonEReturnAckno_MouseEnter;
                    _PicNonEReturnAckno.Click -= PicNonEReturnAckno_Click;
                }

                _PicNonEReturnAckno = value;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.MouseEnter += PicNonEReturnAckno_MouseEnter;
                    _PicNonEReturnAckno.Click += PicNonEReturnAckno_Click;
                }
            }
        }

        internal virtual global::System.Windows.Forms.PictureBox PicValidateData
        {
            get { return _PicValidateData; }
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

        internal virtual global::System.Windows.Forms.PictureBox PicUploadReturn
        {
            get { return _PicUploadReturn; }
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

        internal virtual global::System.Windows.Forms.PictureBox PicImportJson
        {
            get { return _PicImportJson; }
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

        internal virtual global::System.Windows.Forms.PictureBox PicGenerateJson
        {
            get { return _PicGenerateJson; }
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

        internal virtual global::System.Windows.Forms.PictureBox PicPreview
        {
            get { return _PicPreview; }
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

        internal virtual global::System.Windows.Forms.PictureBox PicSave
        {
            get { return _PicSave; }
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

        internal virtual global::FarPoint.Win.Spread.FpSpread sprValidation
        {
            get { return _sprValidation; }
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

        internal virtual global::FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            get { return _sprValidation_Sheet1; }
            set
            {
                _sprValidation_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label125
        {
            get { return _Label125; }
            set
            {
                _Label125 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label lblAdhar
        {
            get { return _lblAdhar; }
            set
            {
                _lblAdhar = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAadharNo
        {
            get { return _txtAadharNo; }
            set
            {
                if (_txtAadharNo != null)
                {
                    _txtAadharNo.Leave -= txtAadharNo_Leave;
                }

                _txtAadharNo = value;
                if (_txtAadharNo != null)
                {
                    _txtAadharNo.Leave += txtAadharNo_Leave;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchBA
        {
            get { return _sprSchBA; }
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

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            get { return _sprSchBA_Sheet1; }
            set
            {
                _sprSchBA_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label66
        {
            get { return _Label66; }
            set
            {
                _Label66 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtNoticeNumber
        {
            get { return _txtNoticeNumber; }
            set
            {
                _txtNoticeNumber = value;
            }
        }

        internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuPreview
        {
            get { return _mnuPreview; }
            set
            {
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click -= mnuPreview_Click;
                    _mnuPreview.MouseDown -= mnuPreview_MouseDown;
                }

                _mnuPreview = value;
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click += mnuPreview_Click;
                    _mnuPreview.MouseDown += mnuPreview_MouseDown;
                }
            }
        }

        internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuPrint
        {
            get { return _mnuPrint; }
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

        internal virtual global::System.Windows.Forms.Label Label92
        {
            get { return _Label92; }
            set
            {
                if (_Label92 != null)
                {
                    _Label92.Click -= Label92_Click;
                }

                _Label92 = value;
                if (_Label92 != null)
                {
                    _Label92.Click += Label92_Click;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Button btnNext
        {
            get { return _btnNext; }
            set
            {
                if (_btnNext != null)
                {
                    _btnNext.Click -= btnNext_Click;
                }

                _btnNext = value;
                if (_btnNext != null)
                {
                    _btnNext.Click += btnNext_Click;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Button btnPrev
        {
            get { return _btnPrev; }
            set
            {
                if (_btnPrev != null)
                {
                    _btnPrev.Click -= btnPrev_Click;
                }

                _btnPrev = value;
                if (_btnPrev != null)
                {
                    _btnPrev.Click += btnPrev_Click;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTCSPaid
        {
            get { return _txtTCSPaid; }
            set
            {
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged -= txtTCSPaid_TextChanged;
                }

                _txtTCSPaid = value;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged += txtTCSPaid_TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label94
        {
            get { return _Label94; }
            set
            {
                _Label94 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label lblDITLogin
        {
            get { return _lblDITLogin; }
            set
            {
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click -= lblDITLogin_Click;
                }

                _lblDITLogin = value;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click += lblDITLogin_Click;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprExemptIncome
        {
            get { return _sprExemptIncome; }
            set
            {
                if (_sprExemptIncome != null)
                {
                    _sprExemptIncome.Advance -= sprExemptIncome_Advance;
                    _sprExemptIncome.MouseDown -= sprExemptIncome_MouseDown;
                    _sprExemptIncome.Change -= sprExemptIncome_Change;
                    _sprExemptIncome.Enter -= sprExemptIncome_Enter;
                    _sprExemptIncome.Leave -= sprExemptIncome_Leave;
                }

                _sprExemptIncome = value;
                if (_sprExemptIncome != null)
                {
                    _sprExemptIncome.Advance += sprExemptIncome_Advance;
                    _sprExemptIncome.MouseDown += sprExemptIncome_MouseDown;
                    _sprExemptIncome.Change += sprExemptIncome_Change;
                    _sprExemptIncome.Enter += sprExemptIncome_Enter;
                    _sprExemptIncome.Leave += sprExemptIncome_Leave;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprExemptIncome_Sheet1
        {
            get { return _sprExemptIncome_Sheet1; }
            set
            {
                _sprExemptIncome_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprPreviewTDS
        {
            get { return _sprPreviewTDS; }

            set
            {
                _sprPreviewTDS = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprPreviewTDS_Sheet1
        {
            get { return _sprPreviewTDS_Sheet1; }
            set
            {
                _sprPreviewTDS_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label98
        {
            get { return _Label98; }
            set
            {
                _Label98 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAadharId
        {
            get { return _txtAadharId; }
            set
            {
                _txtAadharId = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtInterest234F
        {
            get { return _txtInterest234F; }
            set
            {
                if (_txtInterest234F != null)
                {
                    _txtInterest234F.TextChanged -= txtInterest234C_TextChanged;
                }

                _txtInterest234F = value;
                if (_txtInterest234F != null)
                {
                    _txtInterest234F.TextChanged += txtInterest234C_TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label90
        {
            get { return _Label90; }
            set
            {
                _Label90 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage8
        {
            get { return _TabPage8; }
            set
            {
                _TabPage8 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label105
        {
            get { return _Label105; }
            set
            {
                _Label105 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label104
        {
            get { return _Label104; }
            set
            {
                _Label104 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label102
        {
            get { return _Label102; }
            set
            {
                _Label102 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label101
        {
            get { return _Label101; }
            set
            {
                _Label101 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label100
        {
            get { return _Label100; }
            set
            {
                _Label100 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label64
        {
            get { return _Label64; }
            set
            {
                _Label64 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label106
        {
            get { return _Label106; }
            set
            {
                _Label106 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSalAllow
        {
            get { return _txtSalAllow; }
            set
            {
                if (_txtSalAllow != null)
                {
                    _txtSalAllow.TextChanged -= txtSal_TextChanged;
                }

                _txtSalAllow = value;
                if (_txtSalAllow != null)
                {
                    _txtSalAllow.TextChanged += txtSal_TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSalPer
        {
            get { return _txtSalPer; }
            set
            {
                if (_txtSalPer != null)
                {
                    _txtSalPer.TextChanged -= txtSal_TextChanged;
                }

                _txtSalPer = value;
                if (_txtSalPer != null)
                {
                    _txtSalPer.TextChanged += txtSal_TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSal16iaDed
        {
            get { return _txtSal16iaDed; }
            set
            {
                if (_txtSal16iaDed != null)
                {
                    _txtSal16iaDed.TextChanged -= txtSalNet_TextChanged;
                }

                _txtSal16iaDed = value;
                if (_txtSal16iaDed != null)
                {
                    _txtSal16iaDed.TextChanged += txtSalNet_TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtHPRent
        {
            get { return _txtHPRent; }
            set
            {
                if (_txtHPRent != null)
                {
                    _txtHPRent.TextChanged -= txtHPRent_TextChanged;
                }

                _txtHPRent = value;
                if (_txtHPRent != null)
                {
                    _txtHPRent.TextChanged += txtHPRent_TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSal
        {
            get { return _txtSal; }
            set
            {
                if (_txtSal != null)
                {
                    _txtSal.TextChanged -= txtSal_TextChanged;
                }

                _txtSal = value;
                if (_txtSal != null)
                {
                    _txtSal.TextChanged += txtSal_TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label112
        {
            get { return _Label112; }
            set
            {
                _Label112 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label111
        {
            get { return _Label111; }
            set
            {
                _Label111 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label110
        {
            get { return _Label110; }
            set
            {
                _Label110 = value;
            }
        }
    }
}
