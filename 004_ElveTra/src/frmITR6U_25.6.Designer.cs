using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.PictureBox PicUploadReturn
        {
            get
            {
                return _PicUploadReturn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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
            get
            {
                return _PicImportJson;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click -= PicImportXML_Click;
                    _PicImportJson.MouseEnter -= PicImportXML_MouseEnter;
                }

                _PicImportJson = value;
                if (_PicImportJson != null)
                {
                    _PicImportJson.Click += PicImportXML_Click;
                    _PicImportJson.MouseEnter += PicImportXML_MouseEnter;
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
            get
            {
                return _PicSave;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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
        internal virtual System.Windows.Forms.Button btnNext
        {
            get
            {
                return _btnNext;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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
        internal virtual System.Windows.Forms.Button btnPrev
        {
            get
            {
                return _btnPrev;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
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
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction
        {
            get
            {
                return _txtTotalDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeduction = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction
        {
            get
            {
                return _sprDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprDeduction != null)
                {
                    _sprDeduction.Advance -= sprDeduction_Advance;
                    _sprDeduction.Change -= sprDeduction_Change;
                    _sprDeduction.MouseDown -= sprDeduction_MouseDown;
                }

                _sprDeduction = value;
                if (_sprDeduction != null)
                {
                    _sprDeduction.Advance += sprDeduction_Advance;
                    _sprDeduction.Change += sprDeduction_Change;
                    _sprDeduction.MouseDown += sprDeduction_MouseDown;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
        {
            get
            {
                return _sprDeduction_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label217
        {
            get
            {
                return _Label217;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label217 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtSchdSITotal
        {
            get
            {
                return _txtSchdSITotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSchdSITotal != null)
                {
                    _txtSchdSITotal.TextChanged -= txtSchdSITotal_TextChanged;
                }

                _txtSchdSITotal = value;
                if (_txtSchdSITotal != null)
                {
                    _txtSchdSITotal.TextChanged += txtSchdSITotal_TextChanged;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
        {
            get
            {
                return _sprIncChargebleIT3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_sprIncChargebleIT3 != null)
                {
                    _sprIncChargebleIT3.Advance -= sprIncChargebleIT3_Advance;
                    _sprIncChargebleIT3.Change -= sprIncChargebleIT3_Change;
                    _sprIncChargebleIT3.ComboCloseUp -= sprIncChargebleIT3_ComboCloseUp;
                    _sprIncChargebleIT3.MouseDown -= sprIncChargebleIT3_MouseDown;
                    _sprIncChargebleIT3.Leave -= sprIncChargebleIT3_Leave;
                    _sprIncChargebleIT3.Enter -= sprIncChargebleIT3_Enter;
                }

                _sprIncChargebleIT3 = value;
                if (_sprIncChargebleIT3 != null)
                {
                    _sprIncChargebleIT3.Advance += sprIncChargebleIT3_Advance;
                    _sprIncChargebleIT3.Change += sprIncChargebleIT3_Change;
                    _sprIncChargebleIT3.ComboCloseUp += sprIncChargebleIT3_ComboCloseUp;
                    _sprIncChargebleIT3.MouseDown += sprIncChargebleIT3_MouseDown;
                    _sprIncChargebleIT3.Leave += sprIncChargebleIT3_Leave;
                    _sprIncChargebleIT3.Enter += sprIncChargebleIT3_Enter;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
        {
            get
            {
                return _sprIncChargebleIT3_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprIncChargebleIT3_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtSITAXTotal
        {
            get
            {
                return _txtSITAXTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSITAXTotal != null)
                {
                    _txtSITAXTotal.TextChanged -= txtSchdSITotal_TextChanged;
                    _txtSITAXTotal.TextChanged -= txtSITAXTotal_TextChanged;
                }

                _txtSITAXTotal = value;
                if (_txtSITAXTotal != null)
                {
                    _txtSITAXTotal.TextChanged += txtSchdSITotal_TextChanged;
                    _txtSITAXTotal.TextChanged += txtSITAXTotal_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label220
        {
            get
            {
                return _Label220;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label220 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label225
        {
            get
            {
                return _Label225;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label225 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label226
        {
            get
            {
                return _Label226;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label226 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label252
        {
            get
            {
                return _Label252;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label252 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread1
        {
            get
            {
                return _FpSpread1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView SheetView2
        {
            get
            {
                return _SheetView2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView2 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label274
        {
            get
            {
                return _Label274;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label274 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox1
        {
            get
            {
                return _TextBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label288
        {
            get
            {
                return _Label288;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label288 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox2
        {
            get
            {
                return _TextBox2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox2 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox3
        {
            get
            {
                return _TextBox3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox3 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox4
        {
            get
            {
                return _TextBox4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox4 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox5
        {
            get
            {
                return _TextBox5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox5 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox6
        {
            get
            {
                return _TextBox6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox6 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox7
        {
            get
            {
                return _TextBox7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox7 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label291
        {
            get
            {
                return _Label291;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label291 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label292
        {
            get
            {
                return _Label292;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label292 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label293
        {
            get
            {
                return _Label293;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label293 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label294
        {
            get
            {
                return _Label294;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label294 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label295
        {
            get
            {
                return _Label295;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label295 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label296
        {
            get
            {
                return _Label296;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label296 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label297
        {
            get
            {
                return _Label297;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label297 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label298
        {
            get
            {
                return _Label298;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label298 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox8
        {
            get
            {
                return _TextBox8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox8 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread2
        {
            get
            {
                return _FpSpread2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread2 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView SheetView3
        {
            get
            {
                return _SheetView3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView3 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox9
        {
            get
            {
                return _TextBox9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox9 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label299
        {
            get
            {
                return _Label299;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label299 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label300
        {
            get
            {
                return _Label300;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label300 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label301
        {
            get
            {
                return _Label301;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label301 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label302
        {
            get
            {
                return _Label302;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label302 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread3
        {
            get
            {
                return _FpSpread3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread3 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView SheetView4
        {
            get
            {
                return _SheetView4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView4 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label303
        {
            get
            {
                return _Label303;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label303 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox13
        {
            get
            {
                return _TextBox13;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox13 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label304
        {
            get
            {
                return _Label304;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label304 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox14
        {
            get
            {
                return _TextBox14;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox14 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox15
        {
            get
            {
                return _TextBox15;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox15 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox16
        {
            get
            {
                return _TextBox16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox16 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox17
        {
            get
            {
                return _TextBox17;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox17 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox18
        {
            get
            {
                return _TextBox18;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox18 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox TextBox19
        {
            get
            {
                return _TextBox19;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox19 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label305
        {
            get
            {
                return _Label305;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label305 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label306
        {
            get
            {
                return _Label306;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label306 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label307
        {
            get
            {
                return _Label307;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label307 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label308
        {
            get
            {
                return _Label308;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label308 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label309
        {
            get
            {
                return _Label309;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label309 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label310
        {
            get
            {
                return _Label310;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label310 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label311
        {
            get
            {
                return _Label311;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label311 = value;
            }
        }
    }
}
