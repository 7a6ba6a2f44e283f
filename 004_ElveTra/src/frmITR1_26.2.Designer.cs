namespace ElveTra
{
    public partial class frmITR1_26 : System.Windows.Forms.Form
    {

        internal virtual System.Windows.Forms.PictureBox PicUploadReturn
        {
            get
            {
                return _PicUploadReturn;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicUploadReturn_MouseEnter;
                System.EventHandler obj2 = PicUploadReturn_Click;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.MouseEnter -= obj;
                    _PicUploadReturn.Click -= obj2;
                }

                _PicUploadReturn = value;
                if (_PicUploadReturn != null)
                {
                    _PicUploadReturn.MouseEnter += obj;
                    _PicUploadReturn.Click += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicImportJson
        {
            get
            {
                return _PicImportJson;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicImportJson_Click;
                System.EventHandler obj2 = PicImportJson_MouseEnter;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click -= obj;
                    _PicImportJson.MouseEnter -= obj2;
                }

                _PicImportJson = value;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click += obj;
                    _PicImportJson.MouseEnter += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicGenerateJson
        {
            get
            {
                return _PicGenerateJson;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicGenerateJson_Click;
                System.EventHandler obj2 = PicGenerateJson_MouseEnter;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click -= obj;
                    _PicGenerateJson.MouseEnter -= obj2;
                }

                _PicGenerateJson = value;
                if (_PicGenerateJson != null)
                {
                    _PicGenerateJson.Click += obj;
                    _PicGenerateJson.MouseEnter += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicPreview
        {
            get
            {
                return _PicPreview;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicPreview_Click;
                System.EventHandler obj2 = PicPreview_MouseEnter;
                if (_PicPreview != null)
                {
                    _PicPreview.Click -= obj;
                    _PicPreview.MouseEnter -= obj2;
                }

                _PicPreview = value;
                if (_PicPreview != null)
                {
                    _PicPreview.Click += obj;
                    _PicPreview.MouseEnter += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicSave
        {
            get
            {
                return _PicSave;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicSave_Click;
                System.EventHandler obj2 = PicSave_MouseEnter;
                if (_PicSave != null)
                {
                    _PicSave.Click -= obj;
                    _PicSave.MouseEnter -= obj2;
                }

                _PicSave = value;
                if (_PicSave != null)
                {
                    _PicSave.Click += obj;
                    _PicSave.MouseEnter += obj2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            get
            {
                return _sprValidation;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.CellClickEventHandler value2 = sprValidation_CellClick;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick -= value2;
                }

                _sprValidation = value;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            get
            {
                return _sprValidation_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprValidation_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label125
        {
            get
            {
                return _Label125;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label125 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblAdhar
        {
            get
            {
                return _lblAdhar;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblAdhar = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAadharNo
        {
            get
            {
                return _txtAadharNo;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = txtAadharNo_TextChanged;
                System.EventHandler obj2 = txtAadharNo_Leave;
                if (_txtAadharNo != null)
                {
                    _txtAadharNo.TextChanged -= obj;
                    _txtAadharNo.Leave -= obj2;
                }

                _txtAadharNo = value;
                if (_txtAadharNo != null)
                {
                    _txtAadharNo.TextChanged += obj;
                    _txtAadharNo.Leave += obj2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            get
            {
                return _sprSchBA;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprSchBA_Advance;
                System.Windows.Forms.MouseEventHandler value3 = sprSchBA_MouseDown;
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance -= value2;
                    _sprSchBA.MouseDown -= value3;
                }

                _sprSchBA = value;
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance += value2;
                    _sprSchBA.MouseDown += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            get
            {
                return _sprSchBA_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label66
        {
            get
            {
                return _Label66;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNoticeNumber
        {
            get
            {
                return _txtNoticeNumber;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNoticeNumber = value;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
        {
            get
            {
                return _mnuPreview;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = mnuPreview_Click;
                System.Windows.Forms.MouseEventHandler obj2 = mnuPreview_MouseDown;
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click -= obj;
                    _mnuPreview.MouseDown -= obj2;
                }

                _mnuPreview = value;
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click += obj;
                    _mnuPreview.MouseDown += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint
        {
            get
            {
                return _mnuPrint;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = mnuPrint_Click;
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click -= value2;
                }

                _mnuPrint = value;
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label92
        {
            get
            {
                return _Label92;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = Label92_Click;
                if (_Label92 != null)
                {
                    _Label92.Click -= value2;
                }

                _Label92 = value;
                if (_Label92 != null)
                {
                    _Label92.Click += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Button btnNext
        {
            get
            {
                return _btnNext;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = btnNext_Click;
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

        internal virtual System.Windows.Forms.Button btnPrev
        {
            get
            {
                return _btnPrev;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = btnPrev_Click;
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

        internal virtual System.Windows.Forms.TextBox txtTCSPaid
        {
            get
            {
                return _txtTCSPaid;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = txtTCSPaid_TextChanged;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged -= value2;
                }

                _txtTCSPaid = value;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label94
        {
            get
            {
                return _Label94;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label94 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblDITLogin
        {
            get
            {
                return _lblDITLogin;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = lblDITLogin_Click;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click -= value2;
                }

                _lblDITLogin = value;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprExemptIncome
        {
            get
            {
                return _sprExemptIncome;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprExemptIncome_Advance;
                System.Windows.Forms.MouseEventHandler value3 = sprExemptIncome_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler value4 = sprExemptIncome_Change;
                System.EventHandler value5 = sprExemptIncome_Enter;
                System.EventHandler value6 = sprExemptIncome_Leave;
                if (_sprExemptIncome != null)
                {
                    _sprExemptIncome.Advance -= value2;
                    _sprExemptIncome.MouseDown -= value3;
                    _sprExemptIncome.Change -= value4;
                    _sprExemptIncome.Enter -= value5;
                    _sprExemptIncome.Leave -= value6;
                }

                _sprExemptIncome = value;
                if (_sprExemptIncome != null)
                {
                    _sprExemptIncome.Advance += value2;
                    _sprExemptIncome.MouseDown += value3;
                    _sprExemptIncome.Change += value4;
                    _sprExemptIncome.Enter += value5;
                    _sprExemptIncome.Leave += value6;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprExemptIncome_Sheet1
        {
            get
            {
                return _sprExemptIncome_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprExemptIncome_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprPreviewTDS
        {
            get
            {
                return _sprPreviewTDS;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprPreviewTDS = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprPreviewTDS_Sheet1
        {
            get
            {
                return _sprPreviewTDS_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprPreviewTDS_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInterest234F
        {
            get
            {
                return _txtInterest234F;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = txtInterest234C_TextChanged;
                if (_txtInterest234F != null)
                {
                    _txtInterest234F.TextChanged -= value2;
                }

                _txtInterest234F = value;
                if (_txtInterest234F != null)
                {
                    _txtInterest234F.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label90
        {
            get
            {
                return _Label90;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label90 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage8
        {
            get
            {
                return _TabPage8;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage8 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label105
        {
            get
            {
                return _Label105;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label105 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label104
        {
            get
            {
                return _Label104;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label104 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label102
        {
            get
            {
                return _Label102;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label102 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label101
        {
            get
            {
                return _Label101;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label101 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label106
        {
            get
            {
                return _Label106;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label106 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalAllow
        {
            get
            {
                return _txtSalAllow;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = new System.EventHandler(txtSal_TextChanged);
                if (_txtSalAllow != null)
                {
                    _txtSalAllow.TextChanged -= value2;
                }

                _txtSalAllow = value;
                if (_txtSalAllow != null)
                {
                    _txtSalAllow.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalPer
        {
            get
            {
                return _txtSalPer;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = txtSal_TextChanged;
                if (_txtSalPer != null)
                {
                    _txtSalPer.TextChanged -= value2;
                }

                _txtSalPer = value;
                if (_txtSalPer != null)
                {
                    _txtSalPer.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSal16iaDed
        {
            get
            {
                return _txtSal16iaDed;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = txtSalNet_TextChanged;
                if (_txtSal16iaDed != null)
                {
                    _txtSal16iaDed.TextChanged -= value2;
                }

                _txtSal16iaDed = value;
                if (_txtSal16iaDed != null)
                {
                    _txtSal16iaDed.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSal
        {
            get
            {
                return _txtSal;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = txtSal_TextChanged;
                if (_txtSal != null)
                {
                    _txtSal.TextChanged -= value2;
                }

                _txtSal = value;
                if (_txtSal != null)
                {
                    _txtSal.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label lblHeader
        {
            get
            {
                return _lblHeader;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblHeader = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label285
        {
            get
            {
                return _Label285;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label285 = value;
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicPrint
        {
            get
            {
                return _PicPrint;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler obj = PicPrint_MouseEnter;
                System.EventHandler obj2 = PicPrint_Click;
                if (_PicPrint != null)
                {
                    _PicPrint.MouseEnter -= obj;
                    _PicPrint.Click -= obj2;
                }

                _PicPrint = value;
                if (_PicPrint != null)
                {
                    _PicPrint.MouseEnter += obj;
                    _PicPrint.Click += obj2;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalLieu
        {
            get
            {
                return _txtSalLieu;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = txtSal_TextChanged;
                if (_txtSalLieu != null)
                {
                    _txtSalLieu.TextChanged -= value2;
                }

                _txtSalLieu = value;
                if (_txtSalLieu != null)
                {
                    _txtSalLieu.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label69
        {
            get
            {
                return _Label69;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label69 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return _sprTCS;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprTCS_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprTCS_Change;
                System.Windows.Forms.MouseEventHandler value4 = sprTCS_MouseDown;
                if (_sprTCS != null)
                {
                    _sprTCS.Advance -= value2;
                    _sprTCS.Change -= value3;
                    _sprTCS.MouseDown -= value4;
                }

                _sprTCS = value;
                if (_sprTCS != null)
                {
                    _sprTCS.Advance += value2;
                    _sprTCS.Change += value3;
                    _sprTCS.MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalTCS
        {
            get
            {
                return _txtTotalTCS;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value2 = txtTotalTCS_TextChanged;
                if (_txtTotalTCS != null)
                {
                    _txtTotalTCS.TextChanged -= value2;
                }

                _txtTotalTCS = value;
                if (_txtTotalTCS != null)
                {
                    _txtTotalTCS.TextChanged += value2;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label172
        {
            get
            {
                return _Label172;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label172 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtExemptOth
        {
            get
            {
                return _txtExemptOth;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtExemptOth = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label7
        {
            get
            {
                return _Label7;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label7 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label21
        {
            get
            {
                return _Label21;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label21 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label18
        {
            get
            {
                return _Label18;
            }

            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label18 = value;
            }
        }
    }
}
