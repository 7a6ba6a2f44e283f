using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
        {
            get { return _sprIncChargebleIT3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprIncChargebleIT3_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprIncChargebleIT3_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = sprIncChargebleIT3_ComboCloseUp;
                MouseEventHandler value5 = sprIncChargebleIT3_MouseDown;
                EventHandler value6 = sprIncChargebleIT3_Leave;
                EventHandler value7 = sprIncChargebleIT3_Enter;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprIncChargebleIT3;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.ComboCloseUp -= value4;
                    fpSpread.MouseDown -= value5;
                    fpSpread.Leave -= value6;
                    fpSpread.Enter -= value7;
                }

                _sprIncChargebleIT3 = value;
                fpSpread = _sprIncChargebleIT3;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    fpSpread.ComboCloseUp += value4;
                    fpSpread.MouseDown += value5;
                    fpSpread.Leave += value6;
                    fpSpread.Enter += value7;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
        {
            get { return _sprIncChargebleIT3_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprIncChargebleIT3_Sheet1 = value; }
        }

        internal virtual TextBox txtSITAXTotal
        {
            get { return _txtSITAXTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSchdSITotal_TextChanged;
                EventHandler value3 = txtSITAXTotal_TextChanged;
                TextBox textBox = _txtSITAXTotal;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                }

                _txtSITAXTotal = value;
                textBox = _txtSITAXTotal;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
                }
            }
        }

        internal virtual Label Label220
        {
            get { return _Label220; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label220 = value; }
        }

        internal virtual Label Label225
        {
            get { return _Label225; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label225 = value; }
        }

        internal virtual Label Label226
        {
            get { return _Label226; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label226 = value; }
        }

        internal virtual Label Label252
        {
            get { return _Label252; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label252 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread1
        {
            get { return _FpSpread1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _FpSpread1 = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView SheetView2
        {
            get { return _SheetView2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _SheetView2 = value; }
        }

        internal virtual Label Label274
        {
            get { return _Label274; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label274 = value; }
        }

        internal virtual TextBox TextBox1
        {
            get { return _TextBox1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox1 = value; }
        }

        internal virtual Label Label288
        {
            get { return _Label288; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label288 = value; }
        }

        internal virtual TextBox TextBox2
        {
            get { return _TextBox2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox2 = value; }
        }

        internal virtual TextBox TextBox3
        {
            get { return _TextBox3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox3 = value; }
        }

        internal virtual TextBox TextBox4
        {
            get { return _TextBox4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox4 = value; }
        }

        internal virtual TextBox TextBox5
        {
            get { return _TextBox5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox5 = value; }
        }

        internal virtual TextBox TextBox6
        {
            get { return _TextBox6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox6 = value; }
        }

        internal virtual TextBox TextBox7
        {
            get { return _TextBox7; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox7 = value; }
        }

        internal virtual Label Label291
        {
            get { return _Label291; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label291 = value; }
        }

        internal virtual Label Label292
        {
            get { return _Label292; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label292 = value; }
        }

        internal virtual Label Label293
        {
            get { return _Label293; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label293 = value; }
        }

        internal virtual Label Label294
        {
            get { return _Label294; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label294 = value; }
        }

        internal virtual Label Label295
        {
            get { return _Label295; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label295 = value; }
        }

        internal virtual Label Label296
        {
            get { return _Label296; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label296 = value; }
        }

        internal virtual Label Label297
        {
            get { return _Label297; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label297 = value; }
        }

        internal virtual Label Label298
        {
            get { return _Label298; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label298 = value; }
        }

        internal virtual TextBox TextBox8
        {
            get { return _TextBox8; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox8 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread2
        {
            get { return _FpSpread2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _FpSpread2 = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView SheetView3
        {
            get { return _SheetView3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _SheetView3 = value; }
        }

        internal virtual TextBox TextBox9
        {
            get { return _TextBox9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox9 = value; }
        }

        internal virtual Label Label299
        {
            get { return _Label299; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label299 = value; }
        }

        internal virtual Label Label300
        {
            get { return _Label300; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label300 = value; }
        }

        internal virtual Label Label301
        {
            get { return _Label301; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label301 = value; }
        }

        internal virtual Label Label302
        {
            get { return _Label302; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label302 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread3
        {
            get { return _FpSpread3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _FpSpread3 = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView SheetView4
        {
            get { return _SheetView4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _SheetView4 = value; }
        }

        internal virtual Label Label303
        {
            get { return _Label303; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label303 = value; }
        }

        internal virtual TextBox TextBox13
        {
            get { return _TextBox13; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox13 = value; }
        }

        internal virtual Label Label304
        {
            get { return _Label304; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label304 = value; }
        }

        internal virtual TextBox TextBox14
        {
            get { return _TextBox14; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox14 = value; }
        }

        internal virtual TextBox TextBox15
        {
            get { return _TextBox15; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox15 = value; }
        }

        internal virtual TextBox TextBox16
        {
            get { return _TextBox16; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox16 = value; }
        }

        internal virtual TextBox TextBox17
        {
            get { return _TextBox17; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox17 = value; }
        }

        internal virtual TextBox TextBox18
        {
            get { return _TextBox18; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox18 = value; }
        }

        internal virtual TextBox TextBox19
        {
            get { return _TextBox19; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox19 = value; }
        }

        internal virtual Label Label305
        {
            get { return _Label305; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label305 = value; }
        }

        internal virtual Label Label306
        {
            get { return _Label306; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label306 = value; }
        }

        internal virtual Label Label307
        {
            get { return _Label307; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label307 = value; }
        }

        internal virtual Label Label308
        {
            get { return _Label308; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label308 = value; }
        }

        internal virtual Label Label309
        {
            get { return _Label309; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label309 = value; }
        }

        internal virtual Label Label310
        {
            get { return _Label310; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label310 = value; }
        }

        internal virtual Label Label311
        {
            get { return _Label311; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label311 = value; }
        }

        internal virtual Label Label312
        {
            get { return _Label312; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label312 = value; }
        }

        internal virtual TextBox TextBox20
        {
            get { return _TextBox20; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox20 = value; }
        }

        internal virtual TextBox TextBox21
        {
            get { return _TextBox21; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox21 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread4
        {
            get { return _FpSpread4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _FpSpread4 = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView SheetView5
        {
            get { return _SheetView5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _SheetView5 = value; }
        }

        internal virtual PictureBox PicNonEReturnAckno
        {
            get { return _PicNonEReturnAckno; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = PicNonEReturnAckno_Click;
                EventHandler value3 = PicNonEReturnAckno_MouseEnter;
                PictureBox pictureBox = _PicNonEReturnAckno;
                if (pictureBox != null)
                {
                    pictureBox.Click -= value2;
                    pictureBox.MouseEnter -= value3;
                }

                _PicNonEReturnAckno = value;
                pictureBox = _PicNonEReturnAckno;
                if (pictureBox != null)
                {
                    pictureBox.Click += value2;
                    pictureBox.MouseEnter += value3;
                }
            }
        }

        internal virtual PictureBox picValidateJson
        {
            get { return _picValidateJson; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = picValidateJson_Click;
                EventHandler value3 = picValidateJson_MouseEnter;
                PictureBox pictureBox = _picValidateJson;
                if (pictureBox != null)
                {
                    pictureBox.Click -= value2;
                    pictureBox.MouseEnter -= value3;
                }

                _picValidateJson = value;
                pictureBox = _picValidateJson;
                if (pictureBox != null)
                {
                    pictureBox.Click += value2;
                    pictureBox.MouseEnter += value3;
                }
            }
        }

        internal virtual Label Label290
        {
            get { return _Label290; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label290 = value; }
        }

        internal virtual TextBox txtSEBIRegNo
        {
            get { return _txtSEBIRegNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSEBIRegNo = value; }
        }

        internal virtual Label Label313
        {
            get { return _Label313; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label313 = value; }
        }

        internal virtual ComboBox cboFPI
        {
            get { return _cboFPI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboFPI = value; }
        }

        internal virtual Label Label314
        {
            get { return _Label314; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label314 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            get { return _sprSchBA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprSchBA_Advance;
                MouseEventHandler value3 = sprSchBA_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSchBA;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.MouseDown -= value3;
                }

                _sprSchBA = value;
                fpSpread = _sprSchBA;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.MouseDown += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            get { return _sprSchBA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchBA_Sheet1 = value; }
        }

        internal virtual Label Label91
        {
            get { return _Label91; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label91 = value; }
        }

        internal virtual Label Label100
        {
            get { return _Label100; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label100 = value; }
        }
    }
}
