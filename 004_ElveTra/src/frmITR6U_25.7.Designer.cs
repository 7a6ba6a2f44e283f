using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {
        internal virtual Label Label312
        {
            get => _Label312;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label312 = value;
        }

        internal virtual TextBox TextBox20
        {
            get => _TextBox20;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox20 = value;
        }

        internal virtual TextBox TextBox21
        {
            get => _TextBox21;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox21 = value;
        }

        internal virtual FpSpread FpSpread4
        {
            get => _FpSpread4;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _FpSpread4 = value;
        }

        internal virtual SheetView SheetView5
        {
            get => _SheetView5;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _SheetView5 = value;
        }

        internal virtual PictureBox PicNonEReturnAckno
        {
            get => _PicNonEReturnAckno;
    
            [MethodImpl(MethodImplOptions.Synchronized)]
              set
            {
                EventHandler value2 = PicNonEReturnAckno_Click;
                EventHandler value3 = PicNonEReturnAckno_MouseEnter;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.Click -= value2;
                    _PicNonEReturnAckno.MouseEnter -= value3;
                }

                _PicNonEReturnAckno = value;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.Click += value2;
                    _PicNonEReturnAckno.MouseEnter += value3;
                }
            }
        }

        internal virtual PictureBox picValidateJson
        {
            get => _picValidateJson;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = picValidateJson_Click;
                EventHandler value3 = picValidateJson_MouseEnter;
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click -= value2;
                    _picValidateJson.MouseEnter -= value3;
                }

                _picValidateJson = value;
                if (_picValidateJson != null)
                {
                    _picValidateJson.Click += value2;
                    _picValidateJson.MouseEnter += value3;
                }
            }
        }

        internal virtual Label Label290
        {
            get => _Label290;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label290 = value;
        }

        internal virtual TextBox txtSEBIRegNo
        {
            get => _txtSEBIRegNo;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtSEBIRegNo = value;
        }

        internal virtual Label Label313
        {
            get => _Label313;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label313 = value;
        }

        internal virtual ComboBox cboFPI
        {
            get => _cboFPI;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboFPI = value;
        }

        internal virtual Label Label314
        {
            get => _Label314;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label314 = value;
        }

        internal virtual FpSpread sprSchBA
        {
            get => _sprSchBA;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = sprSchBA_Advance;
                MouseEventHandler value3 = sprSchBA_MouseDown;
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

        internal virtual SheetView sprSchBA_Sheet1
        {
            get => _sprSchBA_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprSchBA_Sheet1 = value;
        }

        internal virtual Label Label91
        {
            get => _Label91;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label91 = value;
        }

        internal virtual Label Label100
        {
            get => _Label100;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label100 = value;
        }

        internal virtual Label Label102
        {
            get => _Label102;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label102 = value;
        }

        internal virtual Label Label110
        {
            get => _Label110;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label110 = value;
        }

        internal virtual Label Label111
        {
            get => _Label111;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label111 = value;
        }

        internal virtual Label Label201
        {
            get => _Label201;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label201 = value;
        }

        internal virtual Label Label315
        {
            get => _Label315;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label315 = value;
        }

        internal virtual Label Label316
        {
            get => _Label316;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label316 = value;
        }

        internal virtual TextBox TextBox22
        {
            get => _TextBox22;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox22 = value;
        }

        internal virtual Label Label317
        {
            get => _Label317;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label317 = value;
        }

        internal virtual TextBox TextBox23
        {
            get => _TextBox23;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox23 = value;
        }

        internal virtual Label Label318
        {
            get => _Label318;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label318 = value;
        }

        internal virtual Label Label319
        {
            get => _Label319;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label319 = value;
        }

        internal virtual Label Label320
        {
            get => _Label320;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label320 = value;
        }

        internal virtual TextBox txtTaxPybleOnRebate
        {
            get => _txtTaxPybleOnRebate;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTaxPybleOnRebate = value;
        }

        internal virtual Label Label321
        {
            get => _Label321;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label321 = value;
        }

        internal virtual TextBox txtRebate87A
        {
            get => _txtRebate87A;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtRebate87A = value;
        }

        internal virtual Label Label322
        {
            get => _Label322;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label322 = value;
        }

        internal virtual TextBox TextBox24
        {
            get => _TextBox24;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox24 = value;
        }

        internal virtual Label Label323
        {
            get => _Label323;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label323 = value;
        }

        internal virtual TextBox TextBox25
        {
            get => _TextBox25;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox25 = value;
        }

        internal virtual Label Label324
        {
            get => _Label324;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label324 = value;
        }

        internal virtual TextBox TextBox26
        {
            get => _TextBox26;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox26 = value;
        }

        internal virtual Label Label325
        {
            get => _Label325;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label325 = value;
        }

        internal virtual TextBox TextBox27
        {
            get => _TextBox27;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox27 = value;
        }

        internal virtual Label Label326
        {
            get => _Label326;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label326 = value;
        }

        internal virtual TextBox TextBox28
        {
            get => _TextBox28;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox28 = value;
        }

        internal virtual Label Label327
        {
            get => _Label327;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label327 = value;
        }

        internal virtual TextBox TextBox29
        {
            get => _TextBox29;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox29 = value;
        }

        internal virtual Label Label328
        {
            get => _Label328;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label328 = value;
        }

        internal virtual TextBox TextBox30
        {
            get => _TextBox30;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox30 = value;
        }

        internal virtual TextBox TextBox31
        {
            get => _TextBox31;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox31 = value;
        }

        internal virtual Label Label329
        {
            get => _Label329;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label329 = value;
        }

        internal virtual Label Label330
        {
            get => _Label330;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label330 = value;
        }

        internal virtual Label Label331
        {
            get => _Label331;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label331 = value;
        }

        internal virtual TextBox txtRelief89
        {
            get => _txtRelief89;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtRelief89 = value;
        }

        internal virtual TextBox TextBox32
        {
            get => _TextBox32;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox32 = value;
        }

        internal virtual TextBox TextBox33
        {
            get => _TextBox33;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox33 = value;
        }

        internal virtual TextBox TextBox34
        {
            get => _TextBox34;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox34 = value;
        }

        internal virtual TextBox TextBox35
        {
            get => _TextBox35;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox35 = value;
        }

        internal virtual TextBox TextBox36
        {
            get => _TextBox36;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox36 = value;
        }

        internal virtual TextBox TextBox37
        {
            get => _TextBox37;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox37 = value;
        }

        internal virtual Label Label332
        {
            get => _Label332;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label332 = value;
        }

        internal virtual TextBox txtRebate
        {
            get => _txtRebate;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtRebate = value;
        }

        internal virtual Label Label333
        {
            get => _Label333;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label333 = value;
        }

        internal virtual TextBox TextBox38
        {
            get => _TextBox38;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox38 = value;
        }

        internal virtual Label Label334
        {
            get => _Label334;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label334 = value;
        }

        internal virtual TextBox TextBox39
        {
            get => _TextBox39;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox39 = value;
        }

        internal virtual Label Label335
        {
            get => _Label335;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label335 = value;
        }

        internal virtual TextBox TextBox40
        {
            get => _TextBox40;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox40 = value;
        }

        internal virtual Label Label336
        {
            get => _Label336;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label336 = value;
        }

        internal virtual Label Label337
        {
            get => _Label337;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label337 = value;
        }

        internal virtual TextBox TextBox41
        {
            get => _TextBox41;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox41 = value;
        }

        internal virtual Label Label338
        {
            get => _Label338;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label338 = value;
        }

        internal virtual Label Label339
        {
            get => _Label339;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label339 = value;
        }

        internal virtual TextBox TextBox42
        {
            get => _TextBox42;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox42 = value;
        }

        internal virtual Label Label340
        {
            get => _Label340;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label340 = value;
        }

        internal virtual Label Label341
        {
            get => _Label341;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label341 = value;
        }

        internal virtual Label Label342
        {
            get => _Label342;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label342 = value;
        }
    }
}
