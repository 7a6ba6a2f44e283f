using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR1_24 : Form
    {
        internal virtual PictureBox PicFillFrmComputation
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _PicFillFrmComputation;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(PicFillFrmComputation_Click);
                var value3 = new EventHandler(PicFillFrmComputation_MouseEnter);
                var tmp = _PicFillFrmComputation;
                if (tmp != null)
                {
                    tmp.Click -= value2;
                    tmp.MouseEnter -= value3;
                }

                _PicFillFrmComputation = value;
                tmp = _PicFillFrmComputation;
                if (tmp != null)
                {
                    tmp.Click += value2;
                    tmp.MouseEnter += value3;
                }
            }
        }

        internal virtual PictureBox PicNonEReturnAckno
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _PicNonEReturnAckno;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(PicNonEReturnAckno_MouseEnter);
                var value3 = new EventHandler(PicNonEReturnAckno_Click);
                var tmp = _PicNonEReturnAckno;
                if (tmp != null)
                {
                    tmp.MouseEnter -= value2;
                    tmp.Click -= value3;
                }

                _PicNonEReturnAckno = value;
                tmp = _PicNonEReturnAckno;
                if (tmp != null)
                {
                    tmp.MouseEnter += value2;
                    tmp.Click += value3;
                }
            }
        }

        internal virtual PictureBox PicValidateData
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _PicValidateData;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(PicValidateData_Click);
                var value3 = new EventHandler(PicValidateData_MouseEnter);
                var tmp = _PicValidateData;
                if (tmp != null)
                {
                    tmp.Click -= value2;
                    tmp.MouseEnter -= value3;
                }

                _PicValidateData = value;
                tmp = _PicValidateData;
                if (tmp != null)
                {
                    tmp.Click += value2;
                    tmp.MouseEnter += value3;
                }
            }
        }

        internal virtual PictureBox PicUploadReturn
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _PicUploadReturn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(PicUploadReturn_MouseEnter);
                var value3 = new EventHandler(PicUploadReturn_Click);
                var tmp = _PicUploadReturn;
                if (tmp != null)
                {
                    tmp.MouseEnter -= value2;
                    tmp.Click -= value3;
                }

                _PicUploadReturn = value;
                tmp = _PicUploadReturn;
                if (tmp != null)
                {
                    tmp.MouseEnter += value2;
                    tmp.Click += value3;
                }
            }
        }

        internal virtual PictureBox PicImportJson
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _PicImportJson;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(PicImportJson_Click);
                var value3 = new EventHandler(PicImportJson_MouseEnter);
                var tmp = _PicImportJson;
                if (tmp != null)
                {
                    tmp.Click -= value2;
                    tmp.MouseEnter -= value3;
                }

                _PicImportJson = value;
                tmp = _PicImportJson;
                if (tmp != null)
                {
                    tmp.Click += value2;
                    tmp.MouseEnter += value3;
                }
            }
        }

        internal virtual PictureBox PicGenerateJson
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _PicGenerateJson;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(PicGenerateJson_Click);
                var value3 = new EventHandler(PicGenerateJson_MouseEnter);
                var tmp = _PicGenerateJson;
                if (tmp != null)
                {
                    tmp.Click -= value2;
                    tmp.MouseEnter -= value3;
                }

                _PicGenerateJson = value;
                tmp = _PicGenerateJson;
                if (tmp != null)
                {
                    tmp.Click += value2;
                    tmp.MouseEnter += value3;
                }
            }
        }

        internal virtual PictureBox PicPreview
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _PicPreview;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(PicPreview_Click);
                var value3 = new EventHandler(PicPreview_MouseEnter);
                var tmp = _PicPreview;
                if (tmp != null)
                {
                    tmp.Click -= value2;
                    tmp.MouseEnter -= value3;
                }

                _PicPreview = value;
                tmp = _PicPreview;
                if (tmp != null)
                {
                    tmp.Click += value2;
                    tmp.MouseEnter += value3;
                }
            }
        }

        internal virtual PictureBox PicSave
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _PicSave;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(PicSave_Click);
                var value3 = new EventHandler(PicSave_MouseEnter);
                var tmp = _PicSave;
                if (tmp != null)
                {
                    tmp.Click -= value2;
                    tmp.MouseEnter -= value3;
                }

                _PicSave = value;
                tmp = _PicSave;
                if (tmp != null)
                {
                    tmp.Click += value2;
                    tmp.MouseEnter += value3;
                }
            }
        }

        internal virtual FpSpread sprValidation
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _sprValidation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new CellClickEventHandler(sprValidation_CellClick);
                var tmp = _sprValidation;
                if (tmp != null)
                {
                    tmp.CellClick -= value2;
                }

                _sprValidation = value;
                tmp = _sprValidation;
                if (tmp != null)
                {
                    tmp.CellClick += value2;
                }
            }
        }

        internal virtual SheetView sprValidation_Sheet1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label Label125
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label lblAdhar
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _lblAdhar;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblAdhar = value;
            }
        }

        internal virtual TextBox txtAadharNo
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual FpSpread sprSchBA
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _sprSchBA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new AdvanceEventHandler(sprSchBA_Advance);
                var value3 = new MouseEventHandler(sprSchBA_MouseDown);
                var tmp = _sprSchBA;
                if (tmp != null)
                {
                    tmp.Advance -= value2;
                    ((Control)tmp).MouseDown -= value3;
                }

                _sprSchBA = value;
                tmp = _sprSchBA;
                if (tmp != null)
                {
                    tmp.Advance += value2;
                    ((Control)tmp).MouseDown += value3;
                }
            }
        }

        internal virtual SheetView sprSchBA_Sheet1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label Label66
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label66;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }

        internal virtual TextBox txtNoticeNumber
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtNoticeNumber;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNoticeNumber = value;
            }
        }

        internal virtual ToolStripMenuItem mnuPreview
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _mnuPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(mnuPreview_Click);
                var value3 = new MouseEventHandler(mnuPreview_MouseDown);
                var tmp = _mnuPreview;
                if (tmp != null)
                {
                    tmp.Click -= value2;
                    tmp.MouseDown -= value3;
                }

                _mnuPreview = value;
                tmp = _mnuPreview;
                if (tmp != null)
                {
                    tmp.Click += value2;
                    tmp.MouseDown += value3;
                }
            }
        }

        internal virtual ToolStripMenuItem mnuPrint
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _mnuPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(mnuPrint_Click);
                var tmp = _mnuPrint;
                if (tmp != null)
                {
                    tmp.Click -= value2;
                }

                _mnuPrint = value;
                tmp = _mnuPrint;
                if (tmp != null)
                {
                    tmp.Click += value2;
                }
            }
        }

        internal virtual Label Label92
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label92;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(Label92_Click);
                var tmp = _Label92;
                if (tmp != null)
                {
                    tmp.Click -= value2;
                }

                _Label92 = value;
                tmp = _Label92;
                if (tmp != null)
                {
                    tmp.Click += value2;
                }
            }
        }

        internal virtual Button btnNext
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnNext;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(btnNext_Click);
                var tmp = _btnNext;
                if (tmp != null)
                {
                    tmp.Click -= value2;
                }

                _btnNext = value;
                tmp = _btnNext;
                if (tmp != null)
                {
                    tmp.Click += value2;
                }
            }
        }

        internal virtual Button btnPrev
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _btnPrev;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(btnPrev_Click);
                var tmp = _btnPrev;
                if (tmp != null)
                {
                    tmp.Click -= value2;
                }

                _btnPrev = value;
                tmp = _btnPrev;
                if (tmp != null)
                {
                    tmp.Click += value2;
                }
            }
        }

        internal virtual TextBox txtTCSPaid
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtTCSPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtTCSPaid_TextChanged);
                var tmp = _txtTCSPaid;
                if (tmp != null)
                {
                    tmp.TextChanged -= value2;
                }

                _txtTCSPaid = value;
                tmp = _txtTCSPaid;
                if (tmp != null)
                {
                    tmp.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label94
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label94;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label94 = value;
            }
        }

        internal virtual Label lblDITLogin
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _lblDITLogin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(lblDITLogin_Click);
                var tmp = _lblDITLogin;
                if (tmp != null)
                {
                    tmp.Click -= value2;
                }

                _lblDITLogin = value;
                tmp = _lblDITLogin;
                if (tmp != null)
                {
                    tmp.Click += value2;
                }
            }
        }

        internal virtual FpSpread sprExemptIncome
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _sprExemptIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new AdvanceEventHandler(sprExemptIncome_Advance);
                var value3 = new MouseEventHandler(sprExemptIncome_MouseDown);
                var value4 = new ChangeEventHandler(sprExemptIncome_Change);
                var value5 = new EventHandler(sprExemptIncome_Enter);
                var value6 = new EventHandler(sprExemptIncome_Leave);
                var tmp = _sprExemptIncome;
                if (tmp != null)
                {
                    tmp.Advance -= value2;
                    ((Control)tmp).MouseDown -= value3;
                    tmp.Change -= value4;
                    ((Control)tmp).Enter -= value5;
                    ((Control)tmp).Leave -= value6;
                }

                _sprExemptIncome = value;
                tmp = _sprExemptIncome;
                if (tmp != null)
                {
                    tmp.Advance += value2;
                    ((Control)tmp).MouseDown += value3;
                    tmp.Change += value4;
                    ((Control)tmp).Enter += value5;
                    ((Control)tmp).Leave += value6;
                }
            }
        }

        internal virtual SheetView sprExemptIncome_Sheet1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _sprExemptIncome_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprExemptIncome_Sheet1 = value;
            }
        }

        internal virtual FpSpread sprPreviewTDS
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _sprPreviewTDS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprPreviewTDS = value;
            }
        }

        internal virtual SheetView sprPreviewTDS_Sheet1
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _sprPreviewTDS_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprPreviewTDS_Sheet1 = value;
            }
        }

        internal virtual Label Label98
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual TextBox txtAadharId
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtAadharId;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAadharId = value;
            }
        }

        internal virtual TextBox txtInterest234F
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtInterest234F;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtInterest234C_TextChanged);
                var tmp = _txtInterest234F;
                if (tmp != null)
                {
                    tmp.TextChanged -= value2;
                }

                _txtInterest234F = value;
                tmp = _txtInterest234F;
                if (tmp != null)
                {
                    tmp.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label90
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label90;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label90 = value;
            }
        }

        internal virtual TabPage TabPage8
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label Label105
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label105;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label105 = value;
            }
        }

        internal virtual Label Label104
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label104;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label104 = value;
            }
        }

        internal virtual Label Label102
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label102;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label102 = value;
            }
        }

        internal virtual Label Label101
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label101;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label101 = value;
            }
        }

        internal virtual Label Label100
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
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

        internal virtual Label Label64
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label64;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label64 = value;
            }
        }

        internal virtual Label Label106
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label106;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label106 = value;
            }
        }

        internal virtual TextBox txtSalAllow
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtSalAllow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtSal_TextChanged);
                var tmp = _txtSalAllow;
                if (tmp != null)
                {
                    tmp.TextChanged -= value2;
                }

                _txtSalAllow = value;
                tmp = _txtSalAllow;
                if (tmp != null)
                {
                    tmp.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSalPer
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtSalPer;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtSal_TextChanged);
                var tmp = _txtSalPer;
                if (tmp != null)
                {
                    tmp.TextChanged -= value2;
                }

                _txtSalPer = value;
                tmp = _txtSalPer;
                if (tmp != null)
                {
                    tmp.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSal16iaDed
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtSal16iaDed;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtSalNet_TextChanged);
                var tmp = _txtSal16iaDed;
                if (tmp != null)
                {
                    tmp.TextChanged -= value2;
                }

                _txtSal16iaDed = value;
                tmp = _txtSal16iaDed;
                if (tmp != null)
                {
                    tmp.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtHPRent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtHPRent;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtHPRent_TextChanged);
                var tmp = _txtHPRent;
                if (tmp != null)
                {
                    tmp.TextChanged -= value2;
                }

                _txtHPRent = value;
                tmp = _txtHPRent;
                if (tmp != null)
                {
                    tmp.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSal
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtSal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(txtSal_TextChanged);
                var tmp = _txtSal;
                if (tmp != null)
                {
                    tmp.TextChanged -= value2;
                }

                _txtSal = value;
                tmp = _txtSal;
                if (tmp != null)
                {
                    tmp.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label112
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label112;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label112 = value;
            }
        }

        internal virtual Label Label111
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label111;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label111 = value;
            }
        }

        internal virtual Label Label110
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label110;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label110 = value;
            }
        }

        internal virtual Label Label109
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _Label109;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label109 = value;
            }
        }

        internal virtual Label Label108
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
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
    }
}
