using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        internal virtual Label Label312
        {
            get
            {
                return this._Label312;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label312 = value;
            }
        }

        internal virtual TextBox TextBox20
        {
            get
            {
                return this._TextBox20;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox20 = value;
            }
        }

        internal virtual TextBox TextBox21
        {
            get
            {
                return this._TextBox21;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox21 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread4
        {
            get
            {
                return this._FpSpread4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._FpSpread4 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView SheetView5
        {
            get
            {
                return this._SheetView5;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._SheetView5 = value;
            }
        }

        internal virtual PictureBox PicNonEReturnAckno
        {
            get
            {
                return this._PicNonEReturnAckno;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.PicNonEReturnAckno_Click);
                EventHandler value3 = new EventHandler(this.PicNonEReturnAckno_MouseEnter);
                PictureBox picNonEReturnAckno = this._PicNonEReturnAckno;
                if (picNonEReturnAckno != null)
                {
                    picNonEReturnAckno.Click -= value2;
                    picNonEReturnAckno.MouseEnter -= value3;
                }
                this._PicNonEReturnAckno = value;
                picNonEReturnAckno = this._PicNonEReturnAckno;
                if (picNonEReturnAckno != null)
                {
                    picNonEReturnAckno.Click += value2;
                    picNonEReturnAckno.MouseEnter += value3;
                }
            }
        }

        internal virtual PictureBox picValidateJson
        {
            get
            {
                return this._picValidateJson;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.picValidateJson_Click);
                EventHandler value3 = new EventHandler(this.picValidateJson_MouseEnter);
                PictureBox picValidateJson = this._picValidateJson;
                if (picValidateJson != null)
                {
                    picValidateJson.Click -= value2;
                    picValidateJson.MouseEnter -= value3;
                }
                this._picValidateJson = value;
                picValidateJson = this._picValidateJson;
                if (picValidateJson != null)
                {
                    picValidateJson.Click += value2;
                    picValidateJson.MouseEnter += value3;
                }
            }
        }

        internal virtual Label Label290
        {
            get
            {
                return this._Label290;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label290 = value;
            }
        }

        internal virtual TextBox txtSEBIRegNo
        {
            get
            {
                return this._txtSEBIRegNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtSEBIRegNo = value;
            }
        }

        internal virtual Label Label313
        {
            get
            {
                return this._Label313;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label313 = value;
            }
        }

        internal virtual ComboBox cboFPI
        {
            get
            {
                return this._cboFPI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._cboFPI = value;
            }
        }

        internal virtual Label Label314
        {
            get
            {
                return this._Label314;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label314 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            get
            {
                return this._sprSchBA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchBA_Advance);
                MouseEventHandler value3 = new MouseEventHandler(this.sprSchBA_MouseDown);
                FarPoint.Win.Spread.FpSpread sprSchBA = this._sprSchBA;
                if (sprSchBA != null)
                {
                    sprSchBA.Advance -= value2;
                    sprSchBA.MouseDown -= value3;
                }
                this._sprSchBA = value;
                sprSchBA = this._sprSchBA;
                if (sprSchBA != null)
                {
                    sprSchBA.Advance += value2;
                    sprSchBA.MouseDown += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            get
            {
                return this._sprSchBA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprSchBA_Sheet1 = value;
            }
        }

        internal virtual Label Label91
        {
            get
            {
                return this._Label91;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label91 = value;
            }
        }

        internal virtual Label Label100
        {
            get
            {
                return this._Label100;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label100 = value;
            }
        }

        internal virtual Label Label102
        {
            get
            {
                return this._Label102;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label102 = value;
            }
        }

        internal virtual Label Label110
        {
            get
            {
                return this._Label110;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label110 = value;
            }
        }

        internal virtual Label Label111
        {
            get
            {
                return this._Label111;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label111 = value;
            }
        }

        internal virtual Label Label201
        {
            get
            {
                return this._Label201;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label201 = value;
            }
        }

        internal virtual Label Label315
        {
            get
            {
                return this._Label315;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label315 = value;
            }
        }

        internal virtual Label Label316
        {
            get
            {
                return this._Label316;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label316 = value;
            }
        }

        internal virtual TextBox TextBox22
        {
            get
            {
                return this._TextBox22;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox22 = value;
            }
        }

        internal virtual Label Label317
        {
            get
            {
                return this._Label317;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label317 = value;
            }
        }

        internal virtual TextBox TextBox23
        {
            get
            {
                return this._TextBox23;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox23 = value;
            }
        }

        internal virtual Label Label318
        {
            get
            {
                return this._Label318;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label318 = value;
            }
        }

        internal virtual Label Label319
        {
            get
            {
                return this._Label319;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label319 = value;
            }
        }

        internal virtual Label Label320
        {
            get
            {
                return this._Label320;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label320 = value;
            }
        }

        internal virtual TextBox txtTaxPybleOnRebate
        {
            get
            {
                return this._txtTaxPybleOnRebate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTaxPybleOnRebate = value;
            }
        }

        internal virtual Label Label321
        {
            get
            {
                return this._Label321;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label321 = value;
            }
        }

        internal virtual TextBox txtRebate87A
        {
            get
            {
                return this._txtRebate87A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtRebate87A = value;
            }
        }

        internal virtual Label Label322
        {
            get
            {
                return this._Label322;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label322 = value;
            }
        }

        internal virtual TextBox TextBox24
        {
            get
            {
                return this._TextBox24;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox24 = value;
            }
        }

        internal virtual Label Label323
        {
            get
            {
                return this._Label323;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label323 = value;
            }
        }

        internal virtual TextBox TextBox25
        {
            get
            {
                return this._TextBox25;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox25 = value;
            }
        }

        internal virtual Label Label324
        {
            get
            {
                return this._Label324;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label324 = value;
            }
        }

        internal virtual TextBox TextBox26
        {
            get
            {
                return this._TextBox26;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox26 = value;
            }
        }

        internal virtual Label Label325
        {
            get
            {
                return this._Label325;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label325 = value;
            }
        }

        internal virtual TextBox TextBox27
        {
            get
            {
                return this._TextBox27;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox27 = value;
            }
        }

        internal virtual Label Label326
        {
            get
            {
                return this._Label326;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label326 = value;
            }
        }

        internal virtual TextBox TextBox28
        {
            get
            {
                return this._TextBox28;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox28 = value;
            }
        }

        internal virtual Label Label327
        {
            get
            {
                return this._Label327;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label327 = value;
            }
        }

        internal virtual TextBox TextBox29
        {
            get
            {
                return this._TextBox29;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox29 = value;
            }
        }

        internal virtual Label Label328
        {
            get
            {
                return this._Label328;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label328 = value;
            }
        }

        internal virtual TextBox TextBox30
        {
            get
            {
                return this._TextBox30;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox30 = value;
            }
        }

        internal virtual TextBox TextBox31
        {
            get
            {
                return this._TextBox31;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox31 = value;
            }
        }

        internal virtual Label Label329
        {
            get
            {
                return this._Label329;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label329 = value;
            }
        }

        internal virtual Label Label330
        {
            get
            {
                return this._Label330;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label330 = value;
            }
        }

        internal virtual Label Label331
        {
            get
            {
                return this._Label331;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label331 = value;
            }
        }

        internal virtual TextBox txtRelief89
        {
            get
            {
                return this._txtRelief89;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtRelief89 = value;
            }
        }

        internal virtual TextBox TextBox32
        {
            get
            {
                return this._TextBox32;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox32 = value;
            }
        }

        internal virtual TextBox TextBox33
        {
            get
            {
                return this._TextBox33;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox33 = value;
            }
        }

        internal virtual TextBox TextBox34
        {
            get
            {
                return this._TextBox34;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox34 = value;
            }
        }

        internal virtual TextBox TextBox35
        {
            get
            {
                return this._TextBox35;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox35 = value;
            }
        }

        internal virtual TextBox TextBox36
        {
            get
            {
                return this._TextBox36;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox36 = value;
            }
        }

        internal virtual TextBox TextBox37
        {
            get
            {
                return this._TextBox37;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox37 = value;
            }
        }

        internal virtual Label Label332
        {
            get
            {
                return this._Label332;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label332 = value;
            }
        }

        internal virtual TextBox txtRebate
        {
            get
            {
                return this._txtRebate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtRebate = value;
            }
        }

        internal virtual Label Label333
        {
            get
            {
                return this._Label333;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label333 = value;
            }
        }

        internal virtual TextBox TextBox38
        {
            get
            {
                return this._TextBox38;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox38 = value;
            }
        }

        internal virtual Label Label334
        {
            get
            {
                return this._Label334;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label334 = value;
            }
        }

        internal virtual TextBox TextBox39
        {
            get
            {
                return this._TextBox39;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox39 = value;
            }
        }

        internal virtual Label Label335
        {
            get
            {
                return this._Label335;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label335 = value;
            }
        }

        internal virtual TextBox TextBox40
        {
            get
            {
                return this._TextBox40;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox40 = value;
            }
        }

        internal virtual Label Label336
        {
            get
            {
                return this._Label336;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label336 = value;
            }
        }

        internal virtual Label Label337
        {
            get
            {
                return this._Label337;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label337 = value;
            }
        }

        internal virtual TextBox TextBox41
        {
            get
            {
                return this._TextBox41;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox41 = value;
            }
        }

        internal virtual Label Label338
        {
            get
            {
                return this._Label338;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label338 = value;
            }
        }

        internal virtual Label Label339
        {
            get
            {
                return this._Label339;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label339 = value;
            }
        }

        internal virtual TextBox TextBox42
        {
            get
            {
                return this._TextBox42;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TextBox42 = value;
            }
        }

        internal virtual Label Label340
        {
            get
            {
                return this._Label340;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label340 = value;
            }
        }

        internal virtual Label Label341
        {
            get
            {
                return this._Label341;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label341 = value;
            }
        }

        internal virtual Label Label342
        {
            get
            {
                return this._Label342;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label342 = value;
            }
        }
    }
}
