namespace ElveTra
{
    using FarPoint.Win.Spread;
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR6_Oth : Form
    {
        internal virtual TabControl TabControl1
        {
            get
            {
                return this._TabControl1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(this.TabControl1_Click);
                DrawItemEventHandler eventHandler2 = new DrawItemEventHandler(this.TabControl1_DrawItem);
                TabControl tabControl = this._TabControl1;
                if (tabControl != null)
                {
                    tabControl.Click -= eventHandler;
                    tabControl.DrawItem -= eventHandler2;
                }
                this._TabControl1 = value;
                tabControl = this._TabControl1;
                if (tabControl != null)
                {
                    tabControl.Click += eventHandler;
                    tabControl.DrawItem += eventHandler2;
                }
            }
        }

        internal virtual TabPage TabPage1
        {
            get
            {
                return this._TabPage1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage1 = value;
            }
        }

        internal virtual TabPage TabPage2
        {
            get
            {
                return this._TabPage2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage2 = value;
            }
        }

        internal virtual Panel Panel1
        {
            get
            {
                return this._Panel1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Panel1 = value;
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

        internal virtual FpSpread sprSHDtlsAnyTimePrevYearSU
        {
            get
            {
                return this._sprSHDtlsAnyTimePrevYearSU;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprSHDtlsAnyTimePrevYearSU_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(this.sprSHDtlsAnyTimePrevYearSU_MouseDown);
                EventHandler handler3 = new EventHandler(this.sprSHDtlsAnyTimePrevYearSU_Leave);
                EventHandler handler4 = new EventHandler(this.sprSHDtlsAnyTimePrevYearSU_Enter);
                FpSpread spread = this._sprSHDtlsAnyTimePrevYearSU;
                if (spread != null)
                {
                    spread.Advance -= handler;
                    spread.MouseDown -= handler2;
                    spread.Leave -= handler3;
                    spread.Enter -= handler4;
                }
                this._sprSHDtlsAnyTimePrevYearSU = value;
                spread = this._sprSHDtlsAnyTimePrevYearSU;
                if (spread != null)
                {
                    spread.Advance += handler;
                    spread.MouseDown += handler2;
                    spread.Leave += handler3;
                    spread.Enter += handler4;
                }
            }
        }

        internal virtual SheetView sprSHDtlsAnyTimePrevYearSU_Sheet1
        {
            get
            {
                return this._sprSHDtlsAnyTimePrevYearSU_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprSHDtlsAnyTimePrevYearSU_Sheet1 = value;
            }
        }

        internal virtual Label Label4
        {
            get
            {
                return this._Label4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label4 = value;
            }
        }

        internal virtual FpSpread sprDtlsShareAppMoneyAlltEndPrvYr
        {
            get
            {
                return this._sprDtlsShareAppMoneyAlltEndPrvYr;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprDtlsShareAppMoneyAlltEndPrvYr_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(this.sprDtlsShareAppMoneyAlltEndPrvYr_MouseDown);
                EventHandler handler3 = new EventHandler(this.sprDtlsShareAppMoneyAlltEndPrvYr_Leave);
                EventHandler handler4 = new EventHandler(this.sprDtlsShareAppMoneyAlltEndPrvYr_Enter);
                FpSpread spread = this._sprDtlsShareAppMoneyAlltEndPrvYr;
                if (spread != null)
                {
                    spread.Advance -= handler;
                    spread.MouseDown -= handler2;
                    spread.Leave -= handler3;
                    spread.Enter -= handler4;
                }
                this._sprDtlsShareAppMoneyAlltEndPrvYr = value;
                spread = this._sprDtlsShareAppMoneyAlltEndPrvYr;
                if (spread != null)
                {
                    spread.Advance += handler;
                    spread.MouseDown += handler2;
                    spread.Leave += handler3;
                    spread.Enter += handler4;
                }
            }
        }

        internal virtual SheetView sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1
        {
            get
            {
                return this._sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1 = value;
            }
        }

        internal virtual Label Label5
        {
            get
            {
                return this._Label5;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label5 = value;
            }
        }

        internal virtual FpSpread DtlsSHEndPreviousYearSU
        {
            get
            {
                return this._DtlsSHEndPreviousYearSU;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._DtlsSHEndPreviousYearSU = value;
            }
        }

        internal virtual SheetView sprDtlsSHEndPreviousYearSU_Sheet1
        {
            get
            {
                return this._sprDtlsSHEndPreviousYearSU_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDtlsSHEndPreviousYearSU_Sheet1 = value;
            }
        }

        internal virtual Label Label6
        {
            get
            {
                return this._Label6;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label6 = value;
            }
        }

        internal virtual FpSpread FpSpread1
        {
            get
            {
                return this._FpSpread1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._FpSpread1 = value;
            }
        }

        internal virtual SheetView SheetView1
        {
            get
            {
                return this._SheetView1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._SheetView1 = value;
            }
        }

        internal virtual Label Label1
        {
            get
            {
                return this._Label1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label1 = value;
            }
        }

        internal virtual FpSpread FpSpread2
        {
            get
            {
                return this._FpSpread2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._FpSpread2 = value;
            }
        }

        internal virtual SheetView SheetView2
        {
            get
            {
                return this._SheetView2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._SheetView2 = value;
            }
        }

        internal virtual Label Label2
        {
            get
            {
                return this._Label2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label2 = value;
            }
        }

        internal virtual FpSpread FpSpread3
        {
            get
            {
                return this._FpSpread3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._FpSpread3 = value;
            }
        }


        internal virtual SheetView SheetView3
        {
            get
            {
                return this._SheetView3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._SheetView3 = value;
            }
        }



        internal virtual Label Label3
        {
            get
            {
                return this._Label3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label3 = value;
            }
        }

        internal virtual Label Label8
        {
            get
            {
                return this._Label8;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label8 = value;
            }
        }

        internal virtual Label Label7
        {
            get
            {
                return this._Label7;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label7 = value;
            }
        }

        internal virtual TabPage TabPage3
        {
            get
            {
                return this._TabPage3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage3 = value;
            }
        }

        internal virtual Label Label9
        {
            get
            {
                return this._Label9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label9 = value;
            }
        }

        internal virtual Label Label10
        {
            get
            {
                return this._Label10;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label10 = value;
            }
        }

        internal virtual Label Label11
        {
            get
            {
                return this._Label11;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label11 = value;
            }
        }


        internal virtual FpSpread sprDtlsLoansAdvancesSU
        {
            get
            {
                return this._sprDtlsLoansAdvancesSU;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprDtlsLoansAdvancesSU_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(this.sprDtlsLoansAdvancesSU_MouseDown);
                EventHandler handler3 = new EventHandler(this.sprDtlsLoansAdvancesSU_Leave);
                EventHandler handler4 = new EventHandler(this.sprDtlsLoansAdvancesSU_Enter);
                FpSpread spread = this._sprDtlsLoansAdvancesSU;
                if (spread != null)
                {
                    spread.Advance -= handler;
                    spread.MouseDown -= handler2;
                    spread.Leave -= handler3;
                    spread.Enter -= handler4;
                }
                this._sprDtlsLoansAdvancesSU = value;
                spread = this._sprDtlsLoansAdvancesSU;
                if (spread != null)
                {
                    spread.Advance += handler;
                    spread.MouseDown += handler2;
                    spread.Leave += handler3;
                    spread.Enter += handler4;
                }
            }
        }

        internal virtual SheetView sprDtlsLoansAdvancesSU_Sheet1
        {
            get
            {
                return this._sprDtlsLoansAdvancesSU_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDtlsLoansAdvancesSU_Sheet1 = value;
            }
        }

        internal virtual Label Label12
        {
            get
            {
                return this._Label12;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label12 = value;
            }
        }


        internal virtual FpSpread sprDtlsOtherSecuritiesUC
        {
            get
            {
                return this._sprDtlsOtherSecuritiesUC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprDtlsOtherSecuritiesUC_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(this.sprDtlsOtherSecuritiesUC_MouseDown);
                EventHandler handler3 = new EventHandler(this.sprDtlsOtherSecuritiesUC_Leave);
                EventHandler handler4 = new EventHandler(this.sprDtlsOtherSecuritiesUC_Enter);
                FpSpread spread = this._sprDtlsOtherSecuritiesUC;
                if (spread != null)
                {
                    spread.Advance -= handler;
                    spread.MouseDown -= handler2;
                    spread.Leave -= handler3;
                    spread.Enter -= handler4;
                }
                this._sprDtlsOtherSecuritiesUC = value;
                spread = this._sprDtlsOtherSecuritiesUC;
                if (spread != null)
                {
                    spread.Advance += handler;
                    spread.MouseDown += handler2;
                    spread.Leave += handler3;
                    spread.Enter += handler4;
                }
            }

        }

        internal virtual SheetView sprDtlsOtherSecuritiesUC_Sheet1
        {
            get
            {
                return this._sprDtlsOtherSecuritiesUC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDtlsOtherSecuritiesUC_Sheet1 = value;
            }
        }

        internal virtual Label Label14
        {
            get
            {
                return this._Label14;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label14 = value;
            }
        }

        internal virtual Label Label13
        {
            get
            {
                return this._Label13;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label13 = value;
            }
        }

        internal virtual FpSpread sprDtlsUnListedEquitySharesUC
        {
            get
            {
                return this._sprDtlsUnListedEquitySharesUC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprDtlsUnListedEquitySharesUC_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(this.sprDtlsUnListedEquitySharesUC_MouseDown);
                EventHandler handler3 = new EventHandler(this.sprUnlisted_Leave);
                EventHandler handler4 = new EventHandler(this.sprUnlisted_Enter);
                FpSpread spread = this._sprDtlsUnListedEquitySharesUC;
                if (spread != null)
                {
                    spread.Advance -= handler;
                    spread.MouseDown -= handler2;
                    spread.Leave -= handler3;
                    spread.Enter -= handler4;
                }
                this._sprDtlsUnListedEquitySharesUC = value;
                spread = this._sprDtlsUnListedEquitySharesUC;
                if (spread != null)
                {
                    spread.Advance += handler;
                    spread.MouseDown += handler2;
                    spread.Leave += handler3;
                    spread.Enter += handler4;
                }
            }
        }

        internal virtual SheetView sprDtlsUnListedEquitySharesUC_Sheet1
        {
            get
            {
                return this._sprDtlsUnListedEquitySharesUC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDtlsUnListedEquitySharesUC_Sheet1 = value;
            }
        }

        internal virtual Label Label15
        {
            get
            {
                return this._Label15;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label15 = value;
            }
        }

        internal virtual FpSpread sprDtlsCapitalContributionOthEntityUC
        {
            get
            {
                return this._sprDtlsCapitalContributionOthEntityUC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprDtlsCapitalContributionOthEntityUC_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(this.sprDtlsCapitalContributionOthEntityUC_MouseDown);
                EventHandler handler3 = new EventHandler(this.sprDtlsCapitalContributionOthEntityUC_Leave);
                EventHandler handler4 = new EventHandler(this.sprDtlsCapitalContributionOthEntityUC_Enter);
                FpSpread spread = this._sprDtlsCapitalContributionOthEntityUC;
                if (spread != null)
                {
                    spread.Advance -= handler;
                    spread.MouseDown -= handler2;
                    spread.Leave -= handler3;
                    spread.Enter -= handler4;
                }
                this._sprDtlsCapitalContributionOthEntityUC = value;
                spread = this._sprDtlsCapitalContributionOthEntityUC;
                if (spread != null)
                {
                    spread.Advance += handler;
                    spread.MouseDown += handler2;
                    spread.Leave += handler3;
                    spread.Enter += handler4;
                }
            }
        }

        internal virtual SheetView sprDtlsCapitalContributionOthEntityUC_Sheet1
        {
            get
            {
                return this._sprDtlsCapitalContributionOthEntityUC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDtlsCapitalContributionOthEntityUC_Sheet1 = value;
            }
        }

        internal virtual Label Label16
        {
            get
            {
                return this._Label16;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label16 = value;
            }
        }

        internal virtual FpSpread spr
        {
            get
            {
                return this._spr;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._spr = value;
            }
        }

        internal virtual SheetView sprDtlsLoansAdvancesUC_Sheet1
        {
            get
            {
                return this._sprDtlsLoansAdvancesUC_Sheet1;

            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDtlsLoansAdvancesUC_Sheet1 = value;

            }
        }

        internal virtual Label Label17
        {
            get
            {
                return this._Label17;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label17 = value;
            }
        }

        internal virtual FpSpread sprDtlsVehiclestransportUC
        {
            get
            {
                return this._sprDtlsVehiclestransportUC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = new AdvanceEventHandler(this.sprDtlsVehiclestransportUC_Advance);
                MouseEventHandler handler2 = new MouseEventHandler(this.sprDtlsVehiclestransportUC_MouseDown);
                EventHandler handler3 = new EventHandler(this.sprDtlsVehiclestransportUC_Leave);
                EventHandler handler4 = new EventHandler(this.sprDtlsVehiclestransportUC_Enter);
                FpSpread spread = this._sprDtlsVehiclestransportUC;
                if (spread != null)
                {
                    spread.Advance -= handler;
                    spread.MouseDown -= handler2;
                    spread.Leave -= handler3;
                    spread.Enter -= handler4;
                }
                this._sprDtlsVehiclestransportUC = value;
                spread = this._sprDtlsVehiclestransportUC;
                if (spread != null)
                {
                    spread.Advance += handler;
                    spread.MouseDown += handler2;
                    spread.Leave += handler3;
                    spread.Enter += handler4;
                }
            }
        }

        internal virtual SheetView sprDtlsVehiclestransportUC_Sheet1
        {
            get
            {
                return this._sprDtlsVehiclestransportUC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprDtlsVehiclestransportUC_Sheet1 = value;
            }
        }

        internal virtual Label Label18
        {
            get
            {
                return this._Label18;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label18 = value;
            }
        }



    }
}
