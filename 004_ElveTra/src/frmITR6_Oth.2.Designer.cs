using System;

namespace ElveTra
{
    public partial class frmITR6_Oth : System.Windows.Forms.Form
    {
        private void TabControl1_Click(object sender, EventArgs e)
        {
            SetSpreadWidth(checked((short)TabControl1.SelectedIndex));
        }

        private void SetSpreadWidth(short intSheetNo)
        {
            switch (intSheetNo)
            {
                case 0:
                    sprDtlsSHEndPreviousYearUC.Width = TabPage5.Width - 150;
                    sprDtlsEquityShareEndPrvYr.Width = TabPage5.Width - 150;
                    sprSHDtlsAnyTimePrevYearUC.Width = TabPage5.Width - 150;

                    break;

                case 1:
                    sprDtlsSHEndPreviousYearSU.Width = TabPage2.Width - 150;
                    sprDtlsShareAppMoneyAlltEndPrvYr.Width = TabPage2.Width - 150;
                    sprSHDtlsAnyTimePrevYearSU.Width = TabPage2.Width - 150;
                    break;

                case 2:
                    sprDtlsBldLandResHouseUC.Width = TabPage1.Width - 50;
                    sprDtlsBldLandNotResHouseUC.Width = TabPage1.Width - 50;
                    sprDtlsListedEquitySharesUC.Width = TabPage1.Width - 50;
                    sprDtlsUnListedEquitySharesUC.Width = TabPage1.Width - 50;
                    sprDtlsOtherSecuritiesUC.Width = TabPage1.Width - 50;
                    sprDtlsCapitalContributionOthEntityUC.Width = TabPage1.Width - 50;
                    sprDtlsLoansAdvancesUC.Width = TabPage1.Width - 50;
                    sprDtlsVehiclestransportUC.Width = TabPage1.Width - 50;
                    sprDtlsJewelleryArchCollectionsUC.Width = TabPage1.Width - 50;
                    sprDtlsLiabilitiesUC.Width = TabPage1.Width - 50;
                  
                    break;

                case 3:
                    sprDtlsBldLandResHouseSU.Width = TabPage3.Width - 50;
                    sprDtlsBldLandNotResHouseSU.Width = TabPage3.Width - 50;
                    sprDtlsLoansAdvancesSU.Width = TabPage3.Width - 50;
                    sprDtlsCapitalContributionSU.Width = TabPage3.Width - 50;
                    sprDtlsAcqustSharesSecuritiesSU.Width = TabPage3.Width - 50;
                    sprDtlsVehiclestransportSU.Width = TabPage3.Width - 50;
                    sprDtlsJewelleryAcquiredSU.Width = TabPage3.Width - 50;
                    sprDtlsArchaeologicalCollctSU.Width = TabPage3.Width - 50;
                    sprDtlsLiabilitiesSU.Width = TabPage3.Width - 50;
                    break;
            }
        }
        private void TabControl1_DrawItem(System.Object sender, System.Windows.Forms.DrawItemEventArgs e)
        {
            System.Windows.Forms.TabControl objTabControl = (System.Windows.Forms.TabControl)sender;
            System.Drawing.Graphics graph = e.Graphics;
            string tabName = objTabControl.TabPages[e.Index].Text;
            System.Drawing.SizeF sizef = graph.MeasureString(tabName, objTabControl.Font);
            int left = e.Bounds.Left + 6;
            int top = (int)System.Math.Round(e.Bounds.Top + (e.Bounds.Height - sizef.Height) / 2.0f);
            if (objTabControl.SelectedIndex == e.Index)
            {
                System.Drawing.StringFormat stf = new System.Drawing.StringFormat();
                stf.Alignment = System.Drawing.StringAlignment.Near;
                stf.LineAlignment = System.Drawing.StringAlignment.Center;
                var font = new System.Drawing.Font(TabControl1.Font, System.Drawing.FontStyle.Bold);

                e.Graphics.DrawString(TabControl1.TabPages[e.Index].Text, font, System.Drawing.Brushes.Navy, e.Bounds, new System.Drawing.StringFormat(stf));
            }
            else
                graph.DrawString(tabName, this.Font, System.Drawing.Brushes.Black, left, top);
        }
        private void btnClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }
        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
        }

        private void sprDtlsSHEndPreviousYearUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsSHEndPreviousYearUC_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }
        private void sprDtlsEquityShareEndPrvYr_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsEquityShareEndPrvYr_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprSHDtlsAnyTimePrevYearUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprSHDtlsAnyTimePrevYearUC_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsSHEndPreviousYearSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsSHEndPreviousYearSU_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsShareAppMoneyAlltEndPrvYr_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprSHDtlsAnyTimePrevYearSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprSHDtlsAnyTimePrevYearSU_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsBldLandResHouseUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsBldLandResHouseUC_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsBldLandNotResHouseUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsBldLandNotResHouseUC_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsListedEquitySharesUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsListedEquitySharesUC_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsUnListedEquitySharesUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsUnListedEquitySharesUC_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsOtherSecuritiesUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsOtherSecuritiesUC_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsCapitalContributionOthEntityUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsCapitalContributionOthEntityUC_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsLoansAdvancesUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsLoansAdvancesUC_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsVehiclestransportUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsVehiclestransportUC_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsJewelleryArchCollectionsUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsJewelleryArchCollectionsUC_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsLiabilitiesUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsLiabilitiesUC_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsBldLandNotResHouseSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsBldLandNotResHouseSU_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsLoansAdvancesSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsLoansAdvancesSU_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsCapitalContributionSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsCapitalContributionSU_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsBldLandResHouseSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsBldLandResHouseSU_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsVehiclestransportSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsVehiclestransportSU_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsJewelleryAcquiredSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsJewelleryAcquiredSU_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsLiabilitiesSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsLiabilitiesSU_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsAcqustSharesSecuritiesSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsAcqustSharesSecuritiesSU_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsArchaeologicalCollctSU_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView sheet = this.sprDtlsArchaeologicalCollctSU_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        private void sprDtlsSHEndPreviousYearUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsSHEndPreviousYearUC;
        }

        private void sprDtlsEquityShareEndPrvYr_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsEquityShareEndPrvYr;
        }

        private void sprSHDtlsAnyTimePrevYearUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSHDtlsAnyTimePrevYearUC;
        }

        private void sprDtlsSHEndPreviousYearSU_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsSHEndPreviousYearSU;
        }

        private void sprDtlsShareAppMoneyAlltEndPrvYr_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsShareAppMoneyAlltEndPrvYr;
        }

        private void sprSHDtlsAnyTimePrevYearSU_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSHDtlsAnyTimePrevYearSU;
        }

        private void sprDtlsBldLandResHouseUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsBldLandResHouseUC;
        }

        private void sprDtlsBldLandNotResHouseUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsBldLandNotResHouseUC;
        }

        private void sprDtlsListedEquitySharesUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsListedEquitySharesUC;
        }

        private void sprDtlsUnListedEquitySharesUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsUnListedEquitySharesUC;
        }

        private void sprDtlsOtherSecuritiesUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsOtherSecuritiesUC;
        }

        private void sprDtlsCapitalContributionOthEntityUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsCapitalContributionOthEntityUC;
        }

        private void sprDtlsLoansAdvancesUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsLoansAdvancesUC;
        }

        private void sprDtlsVehiclestransportUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsVehiclestransportUC;
        }

        private void sprDtlsJewelleryArchCollectionsUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsJewelleryArchCollectionsUC;
        }

        private void sprDtlsLiabilitiesUC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsLiabilitiesUC;
        }

        private void sprDtlsBldLandNotResHouseSU_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsBldLandNotResHouseSU;
        }

        private void sprDtlsLoansAdvancesSU_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsLoansAdvancesSU;
        }

        private void sprDtlsCapitalContributionSU_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsCapitalContributionSU;
        }

        private void sprDtlsBldLandResHouseSU_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsBldLandResHouseSU;
        }

        private void sprDtlsVehiclestransportSU_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsVehiclestransportSU;
        }

        private void sprDtlsJewelleryAcquiredSU_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsJewelleryAcquiredSU;
        }

        private void sprDtlsLiabilitiesSU_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsLiabilitiesSU;
        }

        private void sprDtlsAcqustSharesSecuritiesSU_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsAcqustSharesSecuritiesSU;
        }

        private void sprDtlsArchaeologicalCollctSU_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsArchaeologicalCollctSU;
        }

        private void sprDtlsSHEndPreviousYearUC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsSHEndPreviousYearUC);
        }

        private void sprDtlsSHEndPreviousYearUC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsSHEndPreviousYearUC);
        }

        private void sprSHDtlsAnyTimePrevYearUC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprSHDtlsAnyTimePrevYearUC);
        }

        private void sprSHDtlsAnyTimePrevYearUC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprSHDtlsAnyTimePrevYearUC);
        }

        private void sprDtlsSHEndPreviousYearSU_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsSHEndPreviousYearSU);
        }

        private void sprDtlsSHEndPreviousYearSU_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsSHEndPreviousYearSU);
        }

        private void sprDtlsShareAppMoneyAlltEndPrvYr_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsShareAppMoneyAlltEndPrvYr);
        }

        private void sprDtlsShareAppMoneyAlltEndPrvYr_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsShareAppMoneyAlltEndPrvYr);
        }

        private void sprSHDtlsAnyTimePrevYearSU_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprSHDtlsAnyTimePrevYearSU);
        }

        private void sprSHDtlsAnyTimePrevYearSU_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprSHDtlsAnyTimePrevYearSU);
        }

        private void sprDtlsBldLandResHouseUC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsBldLandResHouseUC);
        }

        private void sprDtlsBldLandResHouseUC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsBldLandResHouseUC);
        }

        private void sprDtlsBldLandNotResHouseUC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsBldLandNotResHouseUC);
        }

        private void sprDtlsBldLandNotResHouseUC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsBldLandNotResHouseUC);
        }

        private void sprDtlsListedEquitySharesUC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsListedEquitySharesUC);
        }

        private void sprDtlsListedEquitySharesUC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsListedEquitySharesUC);
        }

        private void sprUnlisted_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsUnListedEquitySharesUC);
        }

        private void sprUnlisted_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsUnListedEquitySharesUC);
        }

        private void sprDtlsOtherSecuritiesUC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsOtherSecuritiesUC);
        }

        private void sprDtlsOtherSecuritiesUC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsOtherSecuritiesUC);
        }

        private void sprDtlsCapitalContributionOthEntityUC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsCapitalContributionOthEntityUC);
        }

        private void sprDtlsCapitalContributionOthEntityUC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsCapitalContributionOthEntityUC);
        }

        private void sprDtlsLoansAdvancesUC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsLoansAdvancesUC);
        }

        private void sprDtlsLoansAdvancesUC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsLoansAdvancesUC);
        }

        private void sprDtlsVehiclestransportUC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsVehiclestransportUC);
        }

        private void sprDtlsVehiclestransportUC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsVehiclestransportUC);
        }

        private void sprDtlsJewelleryArchCollectionsUC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsJewelleryArchCollectionsUC);
        }

        private void sprDtlsJewelleryArchCollectionsUC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsJewelleryArchCollectionsUC);
        }

        private void sprDtlsLiabilitiesUC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsLiabilitiesUC);
        }

        private void sprDtlsLiabilitiesUC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsLiabilitiesUC);
        }

        private void sprDtlsBldLandResHouseSU_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsBldLandResHouseSU);
        }

        private void sprDtlsBldLandResHouseSU_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsBldLandResHouseSU);
        }

        private void sprDtlsBldLandNotResHouseSU_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsBldLandNotResHouseSU);
        }

        private void sprDtlsBldLandNotResHouseSU_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsBldLandNotResHouseSU);
        }

        private void sprDtlsLoansAdvancesSU_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsLoansAdvancesSU);
        }

        private void sprDtlsLoansAdvancesSU_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsLoansAdvancesSU);
        }

        private void sprDtlsCapitalContributionSU_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsCapitalContributionSU);
        }

        private void sprDtlsCapitalContributionSU_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsCapitalContributionSU);
        }

        private void sprDtlsAcqustSharesSecuritiesSU_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsAcqustSharesSecuritiesSU);
        }

        private void sprDtlsAcqustSharesSecuritiesSU_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsAcqustSharesSecuritiesSU);
        }

        private void sprDtlsVehiclestransportSU_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsVehiclestransportSU);
        }

        private void sprDtlsVehiclestransportSU_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsVehiclestransportSU);
        }

        private void sprDtlsJewelleryAcquiredSU_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsJewelleryAcquiredSU);
        }

        private void sprDtlsJewelleryAcquiredSU_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsJewelleryAcquiredSU);
        }

        private void sprDtlsArchaeologicalCollctSU_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsArchaeologicalCollctSU);
        }

        private void FpSpread30_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsArchaeologicalCollctSU);
        }

        private void sprDtlsLiabilitiesSU_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsLiabilitiesSU);
        }

        private void sprDtlsLiabilitiesSU_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsLiabilitiesSU);
        }
        private void sprDtlsEquityShareEndPrvYr_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDtlsEquityShareEndPrvYr);
        }

        private void sprDtlsEquityShareEndPrvYr_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDtlsEquityShareEndPrvYr);
        }
    }
}
