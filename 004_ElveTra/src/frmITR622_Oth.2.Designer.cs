using FarPoint.Win.Spread;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR622_Oth : global::System.Windows.Forms.Form
    {
        internal virtual global::System.Windows.Forms.TabControl TabControl1
        {
            get
            {
                return _TabControl1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(TabControl1_Click);
                DrawItemEventHandler value2 = new DrawItemEventHandler(TabControl1_DrawItem);
                if (_TabControl1 != null)
                {
                    _TabControl1.Click -= eventHandler;
                    _TabControl1.DrawItem -= value2;
                }
                _TabControl1 = value;
                if (_TabControl1 != null)
                {
                    _TabControl1.Click += eventHandler;
                    _TabControl1.DrawItem += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage1
        {
            get
            {
                return _TabPage1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage2
        {
            get
            {
                return _TabPage2;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage2 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Panel Panel1
        {
            get
            {
                return _Panel1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Panel Panel2
        {
            get
            {
                return _Panel2;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel2 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSHDtlsAnyTimePrevYearSU
        {
            get
            {
                return _sprSHDtlsAnyTimePrevYearSU;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler eventHandler = new AdvanceEventHandler(sprSHDtlsAnyTimePrevYearSU_Advance);
                MouseEventHandler eventHandler2 = new MouseEventHandler(sprSHDtlsAnyTimePrevYearSU_MouseDown);
                EventHandler eventHandler3 = new EventHandler(sprSHDtlsAnyTimePrevYearSU_Leave);
                EventHandler eventHandler4 = new EventHandler(sprSHDtlsAnyTimePrevYearSU_Enter);
                if (_sprSHDtlsAnyTimePrevYearSU != null)
                {
                    _sprSHDtlsAnyTimePrevYearSU.Advance -= eventHandler;
                    _sprSHDtlsAnyTimePrevYearSU.MouseDown -= eventHandler2;
                    _sprSHDtlsAnyTimePrevYearSU.Leave -= eventHandler3;
                    _sprSHDtlsAnyTimePrevYearSU.Enter -= eventHandler4;
                }
                _sprSHDtlsAnyTimePrevYearSU = value;
                if (_sprSHDtlsAnyTimePrevYearSU != null)
                {
                    _sprSHDtlsAnyTimePrevYearSU.Advance += eventHandler;
                    _sprSHDtlsAnyTimePrevYearSU.MouseDown += eventHandler2;
                    _sprSHDtlsAnyTimePrevYearSU.Leave += eventHandler3;
                    _sprSHDtlsAnyTimePrevYearSU.Enter += eventHandler4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSHDtlsAnyTimePrevYearSU_Sheet1
        {
            get
            {
                return _sprSHDtlsAnyTimePrevYearSU_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSHDtlsAnyTimePrevYearSU_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label4
        {
            get
            {
                return _Label4;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprDtlsShareAppMoneyAlltEndPrvYr
        {
            get
            {
                return _sprDtlsShareAppMoneyAlltEndPrvYr;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler eventHandler = new AdvanceEventHandler(sprDtlsShareAppMoneyAlltEndPrvYr_Advance);
                MouseEventHandler eventHandler2 = new MouseEventHandler(sprDtlsShareAppMoneyAlltEndPrvYr_MouseDown);
                EventHandler eventHandler3 = new EventHandler(sprDtlsShareAppMoneyAlltEndPrvYr_Leave);
                EventHandler eventHandler4 = new EventHandler(sprDtlsShareAppMoneyAlltEndPrvYr_Enter);
                if (_sprDtlsShareAppMoneyAlltEndPrvYr != null)
                {
                    _sprDtlsShareAppMoneyAlltEndPrvYr.Advance -= eventHandler;
                    _sprDtlsShareAppMoneyAlltEndPrvYr.MouseDown -= eventHandler2;
                    _sprDtlsShareAppMoneyAlltEndPrvYr.Leave -= eventHandler3;
                    _sprDtlsShareAppMoneyAlltEndPrvYr.Enter -= eventHandler4;
                }
                _sprDtlsShareAppMoneyAlltEndPrvYr = value;
                if (_sprDtlsShareAppMoneyAlltEndPrvYr != null)
                {
                    _sprDtlsShareAppMoneyAlltEndPrvYr.Advance += eventHandler;
                    _sprDtlsShareAppMoneyAlltEndPrvYr.MouseDown += eventHandler2;
                    _sprDtlsShareAppMoneyAlltEndPrvYr.Leave += eventHandler3;
                    _sprDtlsShareAppMoneyAlltEndPrvYr.Enter += eventHandler4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1
        {
            get
            {
                return _sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label5
        {
            get
            {
                return _Label5;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label5 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread DtlsSHEndPreviousYearSU
        {
            get
            {
                return _DtlsSHEndPreviousYearSU;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _DtlsSHEndPreviousYearSU = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprDtlsSHEndPreviousYearSU_Sheet1
        {
            get
            {
                return _sprDtlsSHEndPreviousYearSU_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsSHEndPreviousYearSU_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label6
        {
            get
            {
                return _Label6;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread FpSpread1
        {
            get
            {
                return _FpSpread1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView SheetView1
        {
            get
            {
                return _SheetView1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _SheetView1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label1
        {
            get
            {
                return _Label1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread FpSpread2
        {
            get
            {
                return _FpSpread2;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread2 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView SheetView2
        {
            get
            {
                return _SheetView2;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _SheetView2 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label2
        {
            get
            {
                return _Label2;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread FpSpread3
        {
            get
            {
                return _FpSpread3;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread3 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView SheetView3
        {
            get
            {
                return _SheetView3;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _SheetView3 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label3
        {
            get
            {
                return _Label3;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label8
        {
            get
            {
                return _Label8;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label8 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label7
        {
            get
            {
                return _Label7;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label7 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TabPage TabPage3
        {
            get
            {
                return _TabPage3;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage3 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label9
        {
            get
            {
                return _Label9;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label9 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label10
        {
            get
            {
                return _Label10;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label10 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label11
        {
            get
            {
                return _Label11;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label11 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprDtlsLoansAdvancesSU
        {
            get
            {
                return _sprDtlsLoansAdvancesSU;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler eventHandler = new AdvanceEventHandler(sprDtlsLoansAdvancesSU_Advance);
                MouseEventHandler eventHandler2 = new MouseEventHandler(sprDtlsLoansAdvancesSU_MouseDown);
                EventHandler eventHandler3 = new EventHandler(sprDtlsLoansAdvancesSU_Leave);
                EventHandler eventHandler4 = new EventHandler(sprDtlsLoansAdvancesSU_Enter);
                if (_sprDtlsLoansAdvancesSU != null)
                {
                    _sprDtlsLoansAdvancesSU.Advance -= eventHandler;
                    _sprDtlsLoansAdvancesSU.MouseDown -= eventHandler2;
                    _sprDtlsLoansAdvancesSU.Leave -= eventHandler3;
                    _sprDtlsLoansAdvancesSU.Enter -= eventHandler4;
                }
                _sprDtlsLoansAdvancesSU = value;
                if (_sprDtlsLoansAdvancesSU != null)
                {
                    _sprDtlsLoansAdvancesSU.Advance += eventHandler;
                    _sprDtlsLoansAdvancesSU.MouseDown += eventHandler2;
                    _sprDtlsLoansAdvancesSU.Leave += eventHandler3;
                    _sprDtlsLoansAdvancesSU.Enter += eventHandler4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprDtlsLoansAdvancesSU_Sheet1
        {
            get
            {
                return _sprDtlsLoansAdvancesSU_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsLoansAdvancesSU_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label12
        {
            get
            {
                return _Label12;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label12 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprDtlsOtherSecuritiesUC
        {
            get
            {
                return _sprDtlsOtherSecuritiesUC;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler eventHandler = new AdvanceEventHandler(sprDtlsOtherSecuritiesUC_Advance);
                MouseEventHandler eventHandler2 = new MouseEventHandler(sprDtlsOtherSecuritiesUC_MouseDown);
                EventHandler eventHandler3 = new EventHandler(sprDtlsOtherSecuritiesUC_Leave);
                EventHandler eventHandler4 = new EventHandler(sprDtlsOtherSecuritiesUC_Enter);
                if (_sprDtlsOtherSecuritiesUC != null)
                {
                    _sprDtlsOtherSecuritiesUC.Advance -= eventHandler;
                    _sprDtlsOtherSecuritiesUC.MouseDown -= eventHandler2;
                    _sprDtlsOtherSecuritiesUC.Leave -= eventHandler3;
                    _sprDtlsOtherSecuritiesUC.Enter -= eventHandler4;
                }
                _sprDtlsOtherSecuritiesUC = value;
                if (_sprDtlsOtherSecuritiesUC != null)
                {
                    _sprDtlsOtherSecuritiesUC.Advance += eventHandler;
                    _sprDtlsOtherSecuritiesUC.MouseDown += eventHandler2;
                    _sprDtlsOtherSecuritiesUC.Leave += eventHandler3;
                    _sprDtlsOtherSecuritiesUC.Enter += eventHandler4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprDtlsOtherSecuritiesUC_Sheet1
        {
            get
            {
                return _sprDtlsOtherSecuritiesUC_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsOtherSecuritiesUC_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label14
        {
            get
            {
                return _Label14;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label14 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label13
        {
            get
            {
                return _Label13;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label13 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprDtlsUnListedEquitySharesUC
        {
            get
            {
                return _sprDtlsUnListedEquitySharesUC;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler eventHandler = new AdvanceEventHandler(sprDtlsUnListedEquitySharesUC_Advance);
                MouseEventHandler eventHandler2 = new MouseEventHandler(sprDtlsUnListedEquitySharesUC_MouseDown);
                EventHandler eventHandler3 = new EventHandler(sprUnlisted_Leave);
                EventHandler eventHandler4 = new EventHandler(sprUnlisted_Enter);
                if (_sprDtlsUnListedEquitySharesUC != null)
                {
                    _sprDtlsUnListedEquitySharesUC.Advance -= eventHandler;
                    _sprDtlsUnListedEquitySharesUC.MouseDown -= eventHandler2;
                    _sprDtlsUnListedEquitySharesUC.Leave -= eventHandler3;
                    _sprDtlsUnListedEquitySharesUC.Enter -= eventHandler4;
                }
                _sprDtlsUnListedEquitySharesUC = value;
                if (_sprDtlsUnListedEquitySharesUC != null)
                {
                    _sprDtlsUnListedEquitySharesUC.Advance += eventHandler;
                    _sprDtlsUnListedEquitySharesUC.MouseDown += eventHandler2;
                    _sprDtlsUnListedEquitySharesUC.Leave += eventHandler3;
                    _sprDtlsUnListedEquitySharesUC.Enter += eventHandler4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprDtlsUnListedEquitySharesUC_Sheet1
        {
            get
            {
                return _sprDtlsUnListedEquitySharesUC_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsUnListedEquitySharesUC_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label15
        {
            get
            {
                return _Label15;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label15 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprDtlsCapitalContributionOthEntityUC
        {
            get
            {
                return _sprDtlsCapitalContributionOthEntityUC;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler eventHandler = new AdvanceEventHandler(sprDtlsCapitalContributionOthEntityUC_Advance);
                MouseEventHandler eventHandler2 = new MouseEventHandler(sprDtlsCapitalContributionOthEntityUC_MouseDown);
                EventHandler eventHandler3 = new EventHandler(sprDtlsCapitalContributionOthEntityUC_Leave);
                EventHandler eventHandler4 = new EventHandler(sprDtlsCapitalContributionOthEntityUC_Enter);
                if (_sprDtlsCapitalContributionOthEntityUC != null)
                {
                    _sprDtlsCapitalContributionOthEntityUC.Advance -= eventHandler;
                    _sprDtlsCapitalContributionOthEntityUC.MouseDown -= eventHandler2;
                    _sprDtlsCapitalContributionOthEntityUC.Leave -= eventHandler3;
                    _sprDtlsCapitalContributionOthEntityUC.Enter -= eventHandler4;
                }
                _sprDtlsCapitalContributionOthEntityUC = value;
                if (_sprDtlsCapitalContributionOthEntityUC != null)
                {
                    _sprDtlsCapitalContributionOthEntityUC.Advance += eventHandler;
                    _sprDtlsCapitalContributionOthEntityUC.MouseDown += eventHandler2;
                    _sprDtlsCapitalContributionOthEntityUC.Leave += eventHandler3;
                    _sprDtlsCapitalContributionOthEntityUC.Enter += eventHandler4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprDtlsCapitalContributionOthEntityUC_Sheet1
        {
            get
            {
                return _sprDtlsCapitalContributionOthEntityUC_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsCapitalContributionOthEntityUC_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label16
        {
            get
            {
                return _Label16;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label16 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread spr
        {
            get
            {
                return _spr;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprDtlsLoansAdvancesUC_Sheet1
        {
            get
            {
                return _sprDtlsLoansAdvancesUC_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsLoansAdvancesUC_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label17
        {
            get
            {
                return _Label17;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label17 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprDtlsVehiclestransportUC
        {
            get
            {
                return _sprDtlsVehiclestransportUC;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler eventHandler = new AdvanceEventHandler(sprDtlsVehiclestransportUC_Advance);
                MouseEventHandler eventHandler2 = new MouseEventHandler(sprDtlsVehiclestransportUC_MouseDown);
                EventHandler eventHandler3 = new EventHandler(sprDtlsVehiclestransportUC_Leave);
                EventHandler eventHandler4 = new EventHandler(sprDtlsVehiclestransportUC_Enter);
                if (_sprDtlsVehiclestransportUC != null)
                {
                    _sprDtlsVehiclestransportUC.Advance -= eventHandler;
                    _sprDtlsVehiclestransportUC.MouseDown -= eventHandler2;
                    _sprDtlsVehiclestransportUC.Leave -= eventHandler3;
                    _sprDtlsVehiclestransportUC.Enter -= eventHandler4;
                }
                _sprDtlsVehiclestransportUC = value;
                if (_sprDtlsVehiclestransportUC != null)
                {
                    _sprDtlsVehiclestransportUC.Advance += eventHandler;
                    _sprDtlsVehiclestransportUC.MouseDown += eventHandler2;
                    _sprDtlsVehiclestransportUC.Leave += eventHandler3;
                    _sprDtlsVehiclestransportUC.Enter += eventHandler4;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprDtlsVehiclestransportUC_Sheet1
        {
            get
            {
                return _sprDtlsVehiclestransportUC_Sheet1;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDtlsVehiclestransportUC_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label18
        {
            get
            {
                return _Label18;
            }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label18 = value;
            }
        }
    }
}
