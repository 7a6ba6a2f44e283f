using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {
        internal virtual Label Label310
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

        internal virtual Label Label311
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

        internal virtual Label Label312
        {
            get
            {
                return _Label312;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label312 = value;
            }
        }

        internal virtual TextBox TextBox20
        {
            get
            {
                return _TextBox20;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox20 = value;
            }
        }

        internal virtual TextBox TextBox21
        {
            get
            {
                return _TextBox21;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox21 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread4
        {
            get
            {
                return _FpSpread4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread4 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView SheetView5
        {
            get
            {
                return _SheetView5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView5 = value;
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
            get
            {
                return _picValidateJson;
            }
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
            get
            {
                return _Label290;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label290 = value;
            }
        }

        internal virtual TextBox txtSEBIRegNo
        {
            get
            {
                return _txtSEBIRegNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSEBIRegNo = value;
            }
        }

        internal virtual Label Label313
        {
            get
            {
                return _Label313;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label313 = value;
            }
        }

        internal virtual ComboBox cboFPI
        {
            get
            {
                return _cboFPI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboFPI = value;
            }
        }

        internal virtual Label Label314
        {
            get
            {
                return _Label314;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label314 = value;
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

        internal virtual Label Label201
        {
            get
            {
                return _Label201;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label201 = value;
            }
        }

        internal virtual Label Label315
        {
            get
            {
                return _Label315;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label315 = value;
            }
        }

        internal virtual Label Label316
        {
            get
            {
                return _Label316;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label316 = value;
            }
        }

        internal virtual TextBox TextBox22
        {
            get
            {
                return _TextBox22;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox22 = value;
            }
        }

        internal virtual Label Label317
        {
            get
            {
                return _Label317;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label317 = value;
            }
        }

        internal virtual TextBox TextBox23
        {
            get
            {
                return _TextBox23;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox23 = value;
            }
        }

        internal virtual Label Label318
        {
            get
            {
                return _Label318;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label318 = value;
            }
        }

        internal virtual Label Label319
        {
            get
            {
                return _Label319;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label319 = value;
            }
        }

        internal virtual Label Label320
        {
            get
            {
                return _Label320;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label320 = value;
            }
        }

        internal virtual TextBox txtTaxPybleOnRebate
        {
            get
            {
                return _txtTaxPybleOnRebate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxPybleOnRebate = value;
            }
        }

        internal virtual Label Label321
        {
            get
            {
                return _Label321;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label321 = value;
            }
        }

        internal virtual TextBox txtRebate87A
        {
            get
            {
                return _txtRebate87A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRebate87A = value;
            }
        }

        internal virtual Label Label322
        {
            get
            {
                return _Label322;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label322 = value;
            }
        }

        internal virtual TextBox TextBox24
        {
            get
            {
                return _TextBox24;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox24 = value;
            }
        }

        internal virtual Label Label323
        {
            get
            {
                return _Label323;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label323 = value;
            }
        }

        internal virtual TextBox TextBox25
        {
            get
            {
                return _TextBox25;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox25 = value;
            }
        }

        internal virtual Label Label324
        {
            get
            {
                return _Label324;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label324 = value;
            }
        }

        internal virtual TextBox TextBox26
        {
            get
            {
                return _TextBox26;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox26 = value;
            }
        }

        internal virtual Label Label325
        {
            get
            {
                return _Label325;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label325 = value;
            }
        }

        internal virtual TextBox TextBox27
        {
            get
            {
                return _TextBox27;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox27 = value;
            }
        }

        internal virtual Label Label326
        {
            get
            {
                return _Label326;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label326 = value;
            }
        }

        internal virtual TextBox TextBox28
        {
            get
            {
                return _TextBox28;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox28 = value;
            }
        }

        internal virtual Label Label327
        {
            get
            {
                return _Label327;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label327 = value;
            }
        }

        internal virtual TextBox TextBox29
        {
            get
            {
                return _TextBox29;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox29 = value;
            }
        }

        internal virtual Label Label328
        {
            get
            {
                return _Label328;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label328 = value;
            }
        }

        internal virtual TextBox TextBox30
        {
            get
            {
                return _TextBox30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox30 = value;
            }
        }

        internal virtual TextBox TextBox31
        {
            get
            {
                return _TextBox31;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox31 = value;
            }
        }

        internal virtual Label Label329
        {
            get
            {
                return _Label329;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label329 = value;
            }
        }

        internal virtual Label Label330
        {
            get
            {
                return _Label330;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label330 = value;
            }
        }

        internal virtual Label Label331
        {
            get
            {
                return _Label331;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label331 = value;
            }
        }

        internal virtual TextBox txtRelief89
        {
            get
            {
                return _txtRelief89;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRelief89 = value;
            }
        }

        internal virtual TextBox TextBox32
        {
            get
            {
                return _TextBox32;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox32 = value;
            }
        }

        internal virtual TextBox TextBox33
        {
            get
            {
                return _TextBox33;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox33 = value;
            }
        }

        internal virtual TextBox TextBox34
        {
            get
            {
                return _TextBox34;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox34 = value;
            }
        }

        internal virtual TextBox TextBox35
        {
            get
            {
                return _TextBox35;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox35 = value;
            }
        }

        internal virtual TextBox TextBox36
        {
            get
            {
                return _TextBox36;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox36 = value;
            }
        }

        internal virtual TextBox TextBox37
        {
            get
            {
                return _TextBox37;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox37 = value;
            }
        }

        internal virtual Label Label332
        {
            get
            {
                return _Label332;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label332 = value;
            }
        }

        internal virtual TextBox txtRebate
        {
            get
            {
                return _txtRebate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRebate = value;
            }
        }

        internal virtual Label Label333
        {
            get
            {
                return _Label333;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label333 = value;
            }
        }

        internal virtual TextBox TextBox38
        {
            get
            {
                return _TextBox38;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox38 = value;
            }
        }

        internal virtual Label Label334
        {
            get
            {
                return _Label334;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label334 = value;
            }
        }

        internal virtual TextBox TextBox39
        {
            get
            {
                return _TextBox39;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox39 = value;
            }
        }

        internal virtual Label Label335
        {
            get
            {
                return _Label335;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label335 = value;
            }
        }

        internal virtual TextBox TextBox40
        {
            get
            {
                return _TextBox40;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox40 = value;
            }
        }

        internal virtual Label Label336
        {
            get
            {
                return _Label336;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label336 = value;
            }
        }

        internal virtual Label Label337
        {
            get
            {
                return _Label337;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label337 = value;
            }
        }

        internal virtual TextBox TextBox41
        {
            get
            {
                return _TextBox41;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox41 = value;
            }
        }

        internal virtual Label Label338
        {
            get
            {
                return _Label338;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label338 = value;
            }
        }

        internal virtual Label Label339
        {
            get
            {
                return _Label339;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label339 = value;
            }
        }

        internal virtual TextBox TextBox42
        {
            get
            {
                return _TextBox42;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox42 = value;
            }
        }

        internal virtual Label Label340
        {
            get
            {
                return _Label340;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label340 = value;
            }
        }
    }
}
