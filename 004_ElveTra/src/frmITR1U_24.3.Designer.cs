using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR1U_24 : Form
    {
        internal virtual PictureBox PicFillFrmComputation
        {
            get
            {
                return _PicFillFrmComputation;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = PicFillFrmComputation_Click;
                EventHandler handler2 = PicFillFrmComputation_MouseEnter;
                PictureBox pictureBox = _PicFillFrmComputation;
                if (pictureBox != null)
                {
                    pictureBox.Click -= handler;
                    pictureBox.MouseEnter -= handler2;
                }
                _PicFillFrmComputation = value;
                pictureBox = _PicFillFrmComputation;
                if (pictureBox != null)
                {
                    pictureBox.Click += handler;
                    pictureBox.MouseEnter += handler2;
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
                EventHandler handler = PicNonEReturnAckno_MouseEnter;
                EventHandler handler2 = PicNonEReturnAckno_Click;
                PictureBox pictureBox = _PicNonEReturnAckno;
                if (pictureBox != null)
                {
                    pictureBox.MouseEnter -= handler;
                    pictureBox.Click -= handler2;
                }
                _PicNonEReturnAckno = value;
                pictureBox = _PicNonEReturnAckno;
                if (pictureBox != null)
                {
                    pictureBox.MouseEnter += handler;
                    pictureBox.Click += handler2;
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
                EventHandler handler = PicValidateData_Click;
                EventHandler handler2 = PicValidateData_MouseEnter;
                PictureBox pictureBox = _PicValidateData;
                if (pictureBox != null)
                {
                    pictureBox.Click -= handler;
                    pictureBox.MouseEnter -= handler2;
                }
                _PicValidateData = value;
                pictureBox = _PicValidateData;
                if (pictureBox != null)
                {
                    pictureBox.Click += handler;
                    pictureBox.MouseEnter += handler2;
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
                EventHandler handler = PicUploadReturn_MouseEnter;
                EventHandler handler2 = PicUploadReturn_Click;
                PictureBox pictureBox = _PicUploadReturn;
                if (pictureBox != null)
                {
                    pictureBox.MouseEnter -= handler;
                    pictureBox.Click -= handler2;
                }
                _PicUploadReturn = value;
                pictureBox = _PicUploadReturn;
                if (pictureBox != null)
                {
                    pictureBox.MouseEnter += handler;
                    pictureBox.Click += handler2;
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
                EventHandler handler = PicImportJson_Click;
                EventHandler handler2 = PicImportJson_MouseEnter;
                PictureBox pictureBox = _PicImportJson;
                if (pictureBox != null)
                {
                    pictureBox.Click -= handler;
                    pictureBox.MouseEnter -= handler2;
                }
                _PicImportJson = value;
                pictureBox = _PicImportJson;
                if (pictureBox != null)
                {
                    pictureBox.Click += handler;
                    pictureBox.MouseEnter += handler2;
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
                EventHandler handler = PicGenerateJson_Click;
                EventHandler handler2 = PicGenerateJson_MouseEnter;
                PictureBox pictureBox = _PicGenerateJson;
                if (pictureBox != null)
                {
                    pictureBox.Click -= handler;
                    pictureBox.MouseEnter -= handler2;
                }
                _PicGenerateJson = value;
                pictureBox = _PicGenerateJson;
                if (pictureBox != null)
                {
                    pictureBox.Click += handler;
                    pictureBox.MouseEnter += handler2;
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
                EventHandler handler = PicPreview_Click;
                EventHandler handler2 = PicPreview_MouseEnter;
                PictureBox pictureBox = _PicPreview;
                if (pictureBox != null)
                {
                    pictureBox.Click -= handler;
                    pictureBox.MouseEnter -= handler2;
                }
                _PicPreview = value;
                pictureBox = _PicPreview;
                if (pictureBox != null)
                {
                    pictureBox.Click += handler;
                    pictureBox.MouseEnter += handler2;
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
                EventHandler handler = PicSave_Click;
                EventHandler handler2 = PicSave_MouseEnter;
                PictureBox pictureBox = _PicSave;
                if (pictureBox != null)
                {
                    pictureBox.Click -= handler;
                    pictureBox.MouseEnter -= handler2;
                }
                _PicSave = value;
                pictureBox = _PicSave;
                if (pictureBox != null)
                {
                    pictureBox.Click += handler;
                    pictureBox.MouseEnter += handler2;
                }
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
                FarPoint.Win.Spread.CellClickEventHandler value2 = sprValidation_CellClick;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprValidation;
                if (fpSpread != null)
                {
                    fpSpread.CellClick -= value2;
                }

                _sprValidation = value;
                fpSpread = _sprValidation;
                if (fpSpread != null)
                {
                    fpSpread.CellClick += value2;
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

        internal virtual Label lblAdhar
        {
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

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            get
            {
                return _sprSchBA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprSchBA_Advance;
                MouseEventHandler value3 = sprSchBA_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSchBA;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    ((Control)fpSpread).MouseDown -= value3;
                }

                _sprSchBA = value;
                fpSpread = _sprSchBA;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    ((Control)fpSpread).MouseDown += value3;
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

        internal virtual Label Label66
        {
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
            get
            {
                return _mnuPreview;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = mnuPreview_Click;
                MouseEventHandler handler2 = mnuPreview_MouseDown;
                ToolStripMenuItem toolStripMenuItem = _mnuPreview;
                if (toolStripMenuItem != null)
                {
                    toolStripMenuItem.Click -= handler;
                    toolStripMenuItem.MouseDown -= handler2;
                }

                _mnuPreview = value;
                toolStripMenuItem = _mnuPreview;
                if (toolStripMenuItem != null)
                {
                    toolStripMenuItem.Click += handler;
                    toolStripMenuItem.MouseDown += handler2;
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
                EventHandler handler = mnuPrint_Click;
                var obj = _mnuPrint;
                if (obj != null)
                {
                    obj.Click -= handler;
                }

                _mnuPrint = value;
                obj = _mnuPrint;
                if (obj != null)
                {
                    obj.Click += handler;
                }
            }
        }

        internal virtual Label Label92
        {
            get
            {
                return _Label92;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = Label92_Click;
                var obj = _Label92;
                if (obj != null)
                {
                    obj.Click -= handler;
                }

                _Label92 = value;
                obj = _Label92;
                if (obj != null)
                {
                    obj.Click += handler;
                }
            }
        }

        internal virtual Button btnNext
        {
            get
            {
                return _btnNext;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = btnNext_Click;
                Button button = _btnNext;
                if (button != null)
                {
                    button.Click -= handler;
                }

                _btnNext = value;
                button = _btnNext;
                if (button != null)
                {
                    button.Click += handler;
                }
            }
        }

        internal virtual Button btnPrev
        {
            get
            {
                return _btnPrev;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = btnPrev_Click;
                Button button = _btnPrev;
                if (button != null)
                {
                    button.Click -= handler;
                }

                _btnPrev = value;
                button = _btnPrev;
                if (button != null)
                {
                    button.Click += handler;
                }
            }
        }

        internal virtual TextBox txtTCSPaid
        {
            get
            {
                return _txtTCSPaid;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTCSPaid_TextChanged;
                TextBox textBox = _txtTCSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }

                _txtTCSPaid = value;
                textBox = _txtTCSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label94
        {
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
            get
            {
                return _lblDITLogin;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = lblDITLogin_Click;
                var obj = _lblDITLogin;
                if (obj != null)
                {
                    obj.Click -= handler;
                }

                _lblDITLogin = value;
                obj = _lblDITLogin;
                if (obj != null)
                {
                    obj.Click += handler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprExemptIncome
        {
            get
            {
                return _sprExemptIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprExemptIncome_Advance;
                MouseEventHandler value3 = sprExemptIncome_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler value4 = sprExemptIncome_Change;
                EventHandler value5 = sprExemptIncome_Enter;
                EventHandler value6 = sprExemptIncome_Leave;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprExemptIncome;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    ((Control)fpSpread).MouseDown -= value3;
                    fpSpread.Change -= value4;
                    ((Control)fpSpread).Enter -= value5;
                    ((Control)fpSpread).Leave -= value6;
                }

                _sprExemptIncome = value;
                fpSpread = _sprExemptIncome;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    ((Control)fpSpread).MouseDown += value3;
                    fpSpread.Change += value4;
                    ((Control)fpSpread).Enter += value5;
                    ((Control)fpSpread).Leave += value6;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprExemptIncome_Sheet1
        {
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

        internal virtual FarPoint.Win.Spread.FpSpread sprPreviewTDS
        {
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

        internal virtual FarPoint.Win.Spread.SheetView sprPreviewTDS_Sheet1
        {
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
            get
            {
                return _txtInterest234F;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtInterest234C_TextChanged;
                TextBox textBox = _txtInterest234F;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }

                _txtInterest234F = value;
                textBox = _txtInterest234F;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label90
        {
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
            get
            {
                return _txtSalAllow;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtSal_TextChanged;
                var obj = _txtSalAllow;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtSalAllow = value;
                obj = _txtSalAllow;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtSalPer
        {
            get
            {
                return _txtSalPer;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtSal_TextChanged;
                var obj = _txtSalPer;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtSalPer = value;
                obj = _txtSalPer;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtSal16iaDed
        {
            get
            {
                return _txtSal16iaDed;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtSalNet_TextChanged;
                var obj = _txtSal16iaDed;
                if (obj != null)
                {
                    obj.TextChanged -= handler;
                }

                _txtSal16iaDed = value;
                obj = _txtSal16iaDed;
                if (obj != null)
                {
                    obj.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtHPRent
        {
            get
            {
                return _txtHPRent;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtHPRent_TextChanged;
                TextBox textBox = _txtHPRent;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }

                _txtHPRent = value;
                textBox = _txtHPRent;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtSal
        {
            get
            {
                return _txtSal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtSal_TextChanged;
                TextBox textBox = _txtSal;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }

                _txtSal = value;
                textBox = _txtSal;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual Label Label112
        {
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
