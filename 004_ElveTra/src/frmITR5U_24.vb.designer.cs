namespace ElveTra
{
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR5U_24 : Form
    {
        // Fields
        [AccessedThroughProperty("txtTotalLTCGDTAA")]
        private TextBox _txtTotalLTCGDTAA;

        [AccessedThroughProperty("Label373")]
        private Label _Label373;

        [AccessedThroughProperty("Panel2")]
        private Panel _Panel2;

        [AccessedThroughProperty("pnlLTCG52")]
        private Panel _pnlLTCG52;

        [AccessedThroughProperty("btnLTCG52")]
        private Button _btnLTCG52;

        [AccessedThroughProperty("sprDeduct52")]
        private FarPoint.Win.Spread.FpSpread _sprDeduct52;

        [AccessedThroughProperty("sprDeduct52_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDeduct52_Sheet1;

        [AccessedThroughProperty("pnlLTCG51")]
        private Panel _pnlLTCG51;

        [AccessedThroughProperty("btnLTCG51")]
        private Button _btnLTCG51;

        [AccessedThroughProperty("pnlLTCG32")]
        private Panel _pnlLTCG32;

        [AccessedThroughProperty("btnLTCG32")]
        private Button _btnLTCG32;

        [AccessedThroughProperty("sprDeduct32")]
        private FarPoint.Win.Spread.FpSpread _sprDeduct32;

        [AccessedThroughProperty("sprDeduct32_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDeduct32_Sheet1;

        [AccessedThroughProperty("pnlLTCG31")]
        private Panel _pnlLTCG31;

        [AccessedThroughProperty("btnLTCG31")]
        private Button _btnLTCG31;

        [AccessedThroughProperty("sprDeduct31")]
        private FarPoint.Win.Spread.FpSpread _sprDeduct31;

        [AccessedThroughProperty("sprDeduct31_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDeduct31_Sheet1;

        [AccessedThroughProperty("Label374")]
        private Label _Label374;

        [AccessedThroughProperty("Label375")]
        private Label _Label375;

        [AccessedThroughProperty("pnlLTCG9")]
        private Panel _pnlLTCG9;

        [AccessedThroughProperty("Label376")]
        private Label _Label376;

        [AccessedThroughProperty("TextBox30")]
        private TextBox _TextBox30;

        [AccessedThroughProperty("Label377")]
        private Label _Label377;

        [AccessedThroughProperty("TextBox31")]
        private TextBox _TextBox31;

        [AccessedThroughProperty("btnLTCG9")]
        private Button _btnLTCG9;

        [AccessedThroughProperty("Label352")]
        private Label _Label352;

        [AccessedThroughProperty("txtSchICDSTotalNegative")]
        private TextBox _txtSchICDSTotalNegative;

        [AccessedThroughProperty("Label384")]
        private Label _Label384;

        [AccessedThroughProperty("txtSchICDSTotal")]
        private TextBox _txtSchICDSTotal;

        [AccessedThroughProperty("Label385")]
        private Label _Label385;

        [AccessedThroughProperty("txtInt234F")]
        private TextBox _txtInt234F;

        [AccessedThroughProperty("Label143")]
        private Label _Label143;

        [AccessedThroughProperty("txtTotalDeduction54GA")]
        private TextBox _txtTotalDeduction54GA;

        [AccessedThroughProperty("sprCGDeduction54GA")]
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54GA;

        [AccessedThroughProperty("sprCGDeduction54GA_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54GA_Sheet1;

        [AccessedThroughProperty("Label388")]
        private Label _Label388;

        [AccessedThroughProperty("txtTotalDeduction54G")]
        private TextBox _txtTotalDeduction54G;

        [AccessedThroughProperty("sprCGDeduction54G")]
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54G;

        [AccessedThroughProperty("sprCGDeduction54G_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54G_Sheet1;

        [AccessedThroughProperty("Label390")]
        private Label _Label390;

        [AccessedThroughProperty("txtTotalDeduction54D")]
        private TextBox _txtTotalDeduction54D;

        [AccessedThroughProperty("Label397")]
        private Label _Label397;

        [AccessedThroughProperty("sprCGDeduction54D")]
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54D;

        [AccessedThroughProperty("sprCGDeduction54D_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54D_Sheet1;

        [AccessedThroughProperty("Label398")]
        private Label _Label398;

        [AccessedThroughProperty("txtTotalDeductClaim")]
        private TextBox _txtTotalDeductClaim;

        [AccessedThroughProperty("sprDeduct9")]
        private FarPoint.Win.Spread.FpSpread _sprDeduct9;

        [AccessedThroughProperty("sprDeduct9_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDeduct9_Sheet1;

        [AccessedThroughProperty("btnSavePL")]
        private Button _btnSavePL;

        [AccessedThroughProperty("chkAutoCalculatrDEM")]
        private CheckBox _chkAutoCalculatrDEM;

        [AccessedThroughProperty("btnSaveToComputation")]
        private Button _btnSaveToComputation;

        [AccessedThroughProperty("TabPage28")]
        private TabPage _TabPage28;

        [AccessedThroughProperty("sprTrading")]
        private FarPoint.Win.Spread.FpSpread _sprTrading;

        [AccessedThroughProperty("sprTrading_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprTrading_Sheet1;

        [AccessedThroughProperty("sprManuAc")]
        private FarPoint.Win.Spread.FpSpread _sprManuAc;
        internal virtual TextBox txtTotalLTCGDTAA
        {
            get
            {
                return this._txtTotalLTCGDTAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalLTCGDTAA = value;
            }
        }

        internal virtual Label Label373
        {
            get
            {
                return this._Label373;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label373 = value;
            }
        }

        internal virtual Panel Panel2
        {
            get
            {
                return this._Panel2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Panel2 = value;
            }
        }

        internal virtual Panel pnlLTCG52
        {
            get
            {
                return this._pnlLTCG52;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._pnlLTCG52 = value;
            }
        }

        internal virtual Button btnLTCG52
        {
            get
            {
                return this._btnLTCG52;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._btnLTCG52 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct52
        {
            get
            {
                return this._sprDeduct52;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDeduct52 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct52_Sheet1
        {
            get
            {
                return this._sprDeduct52_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDeduct52_Sheet1 = value;
            }
        }

        internal virtual Panel pnlLTCG51
        {
            get
            {
                return this._pnlLTCG51;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._pnlLTCG51 = value;
            }
        }

        internal virtual Button btnLTCG51
        {
            get
            {
                return this._btnLTCG51;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._btnLTCG51 = value;
            }
        }

        internal virtual Panel pnlLTCG32
        {
            get
            {
                return this._pnlLTCG32;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._pnlLTCG32 = value;
            }
        }

        internal virtual Button btnLTCG32
        {
            get
            {
                return this._btnLTCG32;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._btnLTCG32 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct32
        {
            get
            {
                return this._sprDeduct32;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDeduct32 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct32_Sheet1
        {
            get
            {
                return this._sprDeduct32_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDeduct32_Sheet1 = value;
            }
        }

        internal virtual Panel pnlLTCG31
        {
            get
            {
                return this._pnlLTCG31;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._pnlLTCG31 = value;
            }
        }

        internal virtual Button btnLTCG31
        {
            get
            {
                return this._btnLTCG31;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._btnLTCG31 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct31
        {
            get
            {
                return this._sprDeduct31;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDeduct31 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct31_Sheet1
        {
            get
            {
                return this._sprDeduct31_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDeduct31_Sheet1 = value;
            }
        }

        internal virtual Label Label374
        {
            get
            {
                return this._Label374;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label374 = value;
            }
        }

        internal virtual Label Label375
        {
            get
            {
                return this._Label375;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label375 = value;
            }
        }

        internal virtual Panel pnlLTCG9
        {
            get
            {
                return this._pnlLTCG9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._pnlLTCG9 = value;
            }
        }

        internal virtual Label Label376
        {
            get
            {
                return this._Label376;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label376 = value;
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

        internal virtual Label Label377
        {
            get
            {
                return this._Label377;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label377 = value;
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

        internal virtual Button btnLTCG9
        {
            get
            {
                return this._btnLTCG9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.btnLTCG9_Click);
                if (this._btnLTCG9 != null)
                {
                    this._btnLTCG9.Click -= value2;
                }
                this._btnLTCG9 = value;
                if (this._btnLTCG9 != null)
                {
                    this._btnLTCG9.Click += value2;
                }
            }
        }

        internal virtual Label Label352
        {
            get
            {
                return this._Label352;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label352 = value;
            }
        }

        internal virtual TextBox txtSchICDSTotalNegative
        {
            get
            {
                return this._txtSchICDSTotalNegative;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtSchICDSTotalNegative = value;
            }
        }

        internal virtual Label Label384
        {
            get
            {
                return this._Label384;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label384 = value;
            }
        }

        internal virtual TextBox txtSchICDSTotal
        {
            get
            {
                return this._txtSchICDSTotal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtSchICDSTotal = value;
            }
        }

        internal virtual Label Label385
        {
            get
            {
                return this._Label385;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label385 = value;
            }
        }

        internal virtual TextBox txtInt234F
        {
            get
            {
                return this._txtInt234F;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtInt234A_TextChanged);
                if (this._txtInt234F != null)
                {
                    this._txtInt234F.TextChanged -= value2;
                }
                this._txtInt234F = value;
                if (this._txtInt234F != null)
                {
                    this._txtInt234F.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label143
        {
            get
            {
                return this._Label143;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label143 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54GA
        {
            get
            {
                return this._txtTotalDeduction54GA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtTotalDeduction54B_TextChanged);
                if (this._txtTotalDeduction54GA != null)
                {
                    this._txtTotalDeduction54GA.TextChanged -= value2;
                }
                this._txtTotalDeduction54GA = value;
                if (this._txtTotalDeduction54GA != null)
                {
                    this._txtTotalDeduction54GA.TextChanged += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54GA
        {
            get
            {
                return this._sprCGDeduction54GA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprCGDeduction54GA_Change);
                MouseEventHandler value3 = new MouseEventHandler(this.sprCGDeduction54GA_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value4 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprCGDeduction54GAC_Advance);
                if (this._sprCGDeduction54GA != null)
                {
                    this._sprCGDeduction54GA.Change -= value2;
                    ((Control)this._sprCGDeduction54GA).MouseDown -= value3;
                    this._sprCGDeduction54GA.Advance -= value4;
                }
                this._sprCGDeduction54GA = value;
                if (this._sprCGDeduction54GA != null)
                {
                    this._sprCGDeduction54GA.Change += value2;
                    ((Control)this._sprCGDeduction54GA).MouseDown += value3;
                    this._sprCGDeduction54GA.Advance += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54GA_Sheet1
        {
            get
            {
                return this._sprCGDeduction54GA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCGDeduction54GA_Sheet1 = value;
            }
        }

        internal virtual Label Label388
        {
            get
            {
                return this._Label388;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label388 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54G
        {
            get
            {
                return this._txtTotalDeduction54G;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtTotalDeduction54B_TextChanged);
                if (this._txtTotalDeduction54G != null)
                {
                    this._txtTotalDeduction54G.TextChanged -= value2;
                }
                this._txtTotalDeduction54G = value;
                if (this._txtTotalDeduction54G != null)
                {
                    this._txtTotalDeduction54G.TextChanged += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54G
        {
            get
            {
                return this._sprCGDeduction54G;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprCGDeduction54G_Change);
                MouseEventHandler value3 = new MouseEventHandler(this.sprCGDeduction54G_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value4 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprCGDeduction54G_Advance);
                if (this._sprCGDeduction54G != null)
                {
                    this._sprCGDeduction54G.Change -= value2;
                    ((Control)this._sprCGDeduction54G).MouseDown -= value3;
                    this._sprCGDeduction54G.Advance -= value4;
                }
                this._sprCGDeduction54G = value;
                if (this._sprCGDeduction54G != null)
                {
                    this._sprCGDeduction54G.Change += value2;
                    ((Control)this._sprCGDeduction54G).MouseDown += value3;
                    this._sprCGDeduction54G.Advance += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54G_Sheet1
        {
            get
            {
                return this._sprCGDeduction54G_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCGDeduction54G_Sheet1 = value;
            }
        }

        internal virtual Label Label390
        {
            get
            {
                return this._Label390;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label390 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54D
        {
            get
            {
                return this._txtTotalDeduction54D;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.txtTotalDeduction54B_TextChanged);
                if (this._txtTotalDeduction54D != null)
                {
                    this._txtTotalDeduction54D.TextChanged -= value2;
                }
                this._txtTotalDeduction54D = value;
                if (this._txtTotalDeduction54D != null)
                {
                    this._txtTotalDeduction54D.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label397
        {
            get
            {
                return this._Label397;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label397 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54D
        {
            get
            {
                return this._sprCGDeduction54D;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprCGDeduction54D_Change);
                MouseEventHandler value3 = new MouseEventHandler(this.sprCGDeduction54D_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value4 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprCGDeduction54D_Advance);
                if (this._sprCGDeduction54D != null)
                {
                    this._sprCGDeduction54D.Change -= value2;
                    ((Control)this._sprCGDeduction54D).MouseDown -= value3;
                    this._sprCGDeduction54D.Advance -= value4;
                }
                this._sprCGDeduction54D = value;
                if (this._sprCGDeduction54D != null)
                {
                    this._sprCGDeduction54D.Change += value2;
                    ((Control)this._sprCGDeduction54D).MouseDown += value3;
                    this._sprCGDeduction54D.Advance += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54D_Sheet1
        {
            get
            {
                return this._sprCGDeduction54D_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprCGDeduction54D_Sheet1 = value;
            }
        }

        internal virtual Label Label398
        {
            get
            {
                return this._Label398;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label398 = value;
            }
        }

        internal virtual TextBox txtTotalDeductClaim
        {
            get
            {
                return this._txtTotalDeductClaim;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalDeductClaim = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9
        {
            get
            {
                return this._sprDeduct9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDeduct9_Advance);
                FarPoint.Win.Spread.AdvanceEventHandler value3 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDeduct9_Advance1);
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprDeduct9_ComboCloseUp);
                FarPoint.Win.Spread.ChangeEventHandler value5 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprDeduct9_Change);
                MouseEventHandler value6 = new MouseEventHandler(this.sprDeduct9_MouseDown);
                if (this._sprDeduct9 != null)
                {
                    this._sprDeduct9.Advance -= value2;
                    this._sprDeduct9.Advance -= value3;
                    this._sprDeduct9.ComboCloseUp -= value4;
                    this._sprDeduct9.Change -= value5;
                    ((Control)this._sprDeduct9).MouseDown -= value6;
                }
                this._sprDeduct9 = value;
                if (this._sprDeduct9 != null)
                {
                    this._sprDeduct9.Advance += value2;
                    this._sprDeduct9.Advance += value3;
                    this._sprDeduct9.ComboCloseUp += value4;
                    this._sprDeduct9.Change += value5;
                    ((Control)this._sprDeduct9).MouseDown += value6;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1
        {
            get
            {
                return this._sprDeduct9_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDeduct9_Sheet1 = value;
            }
        }

        internal virtual Button btnSavePL
        {
            get
            {
                return this._btnSavePL;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.btnSavePL_Click);
                if (this._btnSavePL != null)
                {
                    this._btnSavePL.Click -= value2;
                }
                this._btnSavePL = value;
                if (this._btnSavePL != null)
                {
                    this._btnSavePL.Click += value2;
                }
            }
        }

        internal virtual CheckBox chkAutoCalculatrDEM
        {
            get
            {
                return this._chkAutoCalculatrDEM;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.chkAutoCalculatrDEM_CheckedChanged);
                if (this._chkAutoCalculatrDEM != null)
                {
                    this._chkAutoCalculatrDEM.CheckedChanged -= value2;
                }
                this._chkAutoCalculatrDEM = value;
                if (this._chkAutoCalculatrDEM != null)
                {
                    this._chkAutoCalculatrDEM.CheckedChanged += value2;
                }
            }
        }

        internal virtual Button btnSaveToComputation
        {
            get
            {
                return this._btnSaveToComputation;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = new EventHandler(this.btnSaveToComputation_Click);
                if (this._btnSaveToComputation != null)
                {
                    this._btnSaveToComputation.Click -= value2;
                }
                this._btnSaveToComputation = value;
                if (this._btnSaveToComputation != null)
                {
                    this._btnSaveToComputation.Click += value2;
                }
            }
        }

        internal virtual TabPage TabPage28
        {
            get
            {
                return this._TabPage28;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage28 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTrading
        {
            get
            {
                return this._sprTrading;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprTrading_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprTrading_ButtonClicked);
                if (this._sprTrading != null)
                {
                    this._sprTrading.Change -= value2;
                    this._sprTrading.ButtonClicked -= value3;
                }
                this._sprTrading = value;
                if (this._sprTrading != null)
                {
                    this._sprTrading.Change += value2;
                    this._sprTrading.ButtonClicked += value3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTrading_Sheet1
        {
            get
            {
                return this._sprTrading_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprTrading_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprManuAc
        {
            get
            {
                return this._sprManuAc;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprManu_Ac_Ind_Change);
                if (this._sprManuAc != null)
                {
                    this._sprManuAc.Change -= value2;
                }
                this._sprManuAc = value;
                if (this._sprManuAc != null)
                {
                    this._sprManuAc.Change += value2;
                }
            }
        }
    }
}
