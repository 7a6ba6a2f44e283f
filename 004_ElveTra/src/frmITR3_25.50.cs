/*
 * Copies the other-sources schedule of a deserialized ITR3 JSON object onto this form's text
 * boxes, the PF combo box and several FarPoint Spread sheets. Single amounts go straight into text
 * boxes through Conversions.ToString. Each list is written row by row into its sheet, and the
 * sheet grows whenever the write position nears its last row. After the special-rate sheet and the
 * treaty sheet are filled, their change handlers are called directly. The method clears nothing
 * first: it only overwrites the fields and cells it reaches, and sections that are null leave
 * their controls unchanged.
 */
using System.Runtime.Remoting.Lifetime;
using System.Security.Cryptography;
using System.Windows.Forms;

using ElvaTec;

using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;

using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

using ElveTra.My;

using BriteRex.API21;
using static BriteRex.API21.ITR3_25MainJson.ITRJSon;

using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Reads ITR3.ScheduleOS and writes it into the controls, top to bottom in schedule order.
        /// ITR3 is passed by ref but is only read here, never reassigned. The caller must pass an
        /// object whose ScheduleOS and IncOthThanOwnRaceHorse are present, because neither is
        /// tested for null before use.
        /// </summary>
        private void ImportScheduleOS(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Each scalar amount is shown as Conversions.ToString of the JSON value, so the box
            // shows the number in text form and nothing is calculated here.
            txtOtherGrossIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate);
            txtDividendsIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross);
            txtDividendOthThan22e.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e);
            txtDividend22e.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e);
            txtDividend22f.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f);
            txtInterestIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross);
            txtOSbnksaving.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank);
            txtOSTermDeposit.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit);
            txtOSTaxRefund.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund);
            txtOSPassInc.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome);
            txtIntrstSec10XIFirstProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso);
            txtIntrstSec10XISecondProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso);
            txtIntrstSec10XIIFirstProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso);
            txtIntrstSec10XIISecondProviso.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso);
            txtOSotherinterest.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers);
            txtRentalIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs); 
            txtTot562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x);
            txtOSaggrtvaluewithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x);
            txtimmovpropwithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x);
            txtimmovpropinadeqcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x);
            txtanyotherpropwithoutcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x);
            txtanyotherpropinadeqcons562x.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x);
            txtFamilyPension.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension);
            txtOSNotified89A.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS);
            // The notified-89A list is optional. When it is null, no rows are touched and sprOS89A
            // keeps whatever it already held.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS))
            {
                // k is a short under checked arithmetic, so a list longer than 32767 entries
                // throws OverflowException instead of wrapping to a negative row index.
                short k = 0;
                foreach (var v in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS)
                {
                    // This keeps one empty row below the last filled one. For example, with
                    // RowCount 3, writing k = 2 meets 2 >= 2, so RowCount becomes 4 before row 2
                    // is filled and row 3 stays blank.
                    if (k >= sprOS89A_Sheet1.RowCount - 1) sprOS89A_Sheet1.RowCount += 1;
                    // The stored country code is passed through clsITRItems.Get89ACountry, and the
                    // sheet shows that method's result rather than the raw code.
                    sprOS89A_Sheet1.Cells[k, 0].Text = clsITRItems.Get89ACountry(v.NOT89ACountrycode);
                    sprOS89A_Sheet1.Cells[k, 1].Text = Conversions.ToString(v.NOT89AAmount);
                    k = checked((short)(k + 1));
                }
            }
            txtOSOthNotified89A.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS);
            txtIncomeNotifiedPrYr89AOS.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS);
            txtBussTrust56xii.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii);
            txtLifeIsur56xiii.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii);
            txtOSOthers.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome);
            // j is reused as the write position for several sheets in turn and is reset before
            // each one.
            short j = 0;
            // Only OthersInc is tested here. Its OthersIncDtls list is enumerated directly inside
            // the block.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc))
            {
                foreach (var v in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls)
                {
                    // Two growth checks run on each pass. The first compares the list size with
                    // RowCount - 1, and the second compares the current row. For example, with 3
                    // details and RowCount 2, the passes raise RowCount to 3, 4 and 5 through the
                    // first check alone, while rows 0 to 2 receive data.
                    if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Count >= sprOSOther_Sheet1.RowCount - 1)
                        sprOSOther_Sheet1.RowCount += 1;
                    if (j >= sprOSOther_Sheet1.RowCount - 1) sprOSOther_Sheet1.RowCount += 1;
                    // Column 0 holds the nature text and column 1 the amount, in list order
                    // starting at row 0.
                    sprOSOther_Sheet1.Cells[j, 0].Text = v.OthNatOfInc;
                    sprOSOther_Sheet1.Cells[j, 1].Text = Conversions.ToString(v.OthAmount);
                    j = checked((short)(j + 1));
                }
            }
            txtOSTotSI.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates);
            txtWinningFromLotteries.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB);
            txtWinningonlinegame.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ);
            txtOSTot115BBE.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE);
            txtOS68.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68);
            txtOS69.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69);
            txtOS69A.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A);
            txtOS69B.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B);
            txtOS69C.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C);
            txtOS69D.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D);
            // The PF block below does not use j, so this reset has no effect on it.
            j = 0;
            ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson itrOSPFDtls;
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF))
            {
                if(!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls))
                {
                    // Each PF entry writes the same combo box and two text boxes. With several
                    // entries, only the last one's assessment year, income and tax remain visible.
                    foreach (ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson t in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls)
                    {
                        itrOSPFDtls = t;
                        // Setting Text on the combo box puts the assessment year string in
                        // directly, whether or not it matches an item in the list.
                        cboOSPFAY.Text = itrOSPFDtls.AssessmentYear;
                        txtOSPFIncome.Text = Conversions.ToString(itrOSPFDtls.IncomeBenefit);
                        txtOSPFTax.Text = Conversions.ToString(itrOSPFDtls.TaxBenefit);
                    }
                }
            }
            txtIncChrgAtSpecialRate.Text= Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross);
            // Unlike the other sheets, sprOSSI is filled from its current non-empty row count. New
            // details are therefore appended after rows already present instead of overwriting
            // from row 0.
            j = checked((short)sprOSSI_Sheet1.NonEmptyRowCount);
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls))
            {
                foreach (var v in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls)
                {
                    // The same double growth as the other-income sheet applies here: the list-size
                    // check may add a row on each pass, and the row check may add another.
                    if (ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Count >= sprOSSI_Sheet1.RowCount - 1) 
                        sprOSSI_Sheet1.RowCount += 1;
                    // This guard sets j back to 0 if the starting value read from NonEmptyRowCount
                    // is negative, so the cell index is never below row 0.
                    if (j < 0) j = 0;
                    if (j >= sprOSSI_Sheet1.RowCount - 1) sprOSSI_Sheet1.RowCount += 1;
                    // The description is set through Value rather than Text, so the cell's own
                    // cell type decides how it is displayed.
                    sprOSSI_Sheet1.Cells[j, 0].Value = v.SourceDescription;
                    sprOSSI_Sheet1.Cells[j, 1].Text = Conversions.ToString(v.SourceAmount);
                    j = checked((short)(j + 1));
                }
            }
            // The change handler is called by hand with null sender and arguments once all rows
            // are in, so whatever it derives from sprOSSI reflects the loaded data. It must
            // therefore not depend on either argument.
            sprOSSI_Change(null, null);
            txtOS_SI_PassIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate);
            j = 0;
            // The treaty total is shown only when both PTIOthersGrossDtls and IncChargblSplRateOS
            // are non-null. If PTIOthersGrossDtls is null, txtDTAA is left as it was even when a
            // total exists.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PTIOthersGrossDtls))
            {
                if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS))
                {
                    txtDTAA.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs);
                }
                
            }
            j = 0;
            ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson nds;
            // The treaty detail rows need both IncChargblSplRateOS and its NRIOsDTAA to be
            // present. NRIDTAADtlsSchOS itself is enumerated without a null test.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS))
            {
                if (!Information.IsNothing(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA))
                {
                    foreach (var v in ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS)
                    {
                        nds = v;
                        // As with sprOS89A, the sheet is grown by one whenever the write row
                        // reaches RowCount - 1, so one blank row always follows the data.
                        if (j >= sprOS2_Sheet1.RowCount - 1) sprOS2_Sheet1.RowCount += 1;
                        // The ten columns are filled in this order: amount, nature, country name,
                        // country code, article, treaty rate, certificate flag, item number, rate
                        // under the Act, and applicable rate.
                        sprOS2_Sheet1.Cells[j, 0].Text = Conversions.ToString(nds.DTAAamt);
                        sprOS2_Sheet1.Cells[j, 1].Text = nds.NatureOfIncome;
                        sprOS2_Sheet1.Cells[j, 2].Text = nds.CountryName;
                        sprOS2_Sheet1.Cells[j, 3].Text = nds.CountryCodeExcludingIndia;
                        sprOS2_Sheet1.Cells[j, 4].Text = nds.DTAAarticle;
                        sprOS2_Sheet1.Cells[j, 5].Text = Conversions.ToString(nds.RateAsPerTreaty);
                        // CompareString is called with textCompare false, so the comparison is
                        // case-sensitive. Only an exact "Y" shows "Yes", while "y", any other text
                        // or a null flag shows "No".
                        sprOS2_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(nds.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                        // ItemNoincl goes in through Value, like the description in sprOSSI,
                        // leaving display to the column's cell type.
                        sprOS2_Sheet1.Cells[j, 7].Value = nds.ItemNoincl;
                        sprOS2_Sheet1.Cells[j, 8].Text = Conversions.ToString(nds.RateAsPerITAct);
                        sprOS2_Sheet1.Cells[j, 9].Text = Conversions.ToString(nds.ApplicableRate);
                        j = checked((short)(j + 1));
                    }
                }
            }
            // This refreshes whatever sprOS2's change handler computes from the treaty rows, using
            // the same null-argument call as for sprOSSI.
            sprOS2_Change(null, null);
            // The section 57 deductions are read without a null test on Deductions, so that object
            // must be present in the input.
            txtExpensesSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses);
            txtDeductionUs57iia.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia);
            txtDepreciationSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation);
            txtTotalSec57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions);
            txtUsrIntExp57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57);
            txtIntExp57.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57);
            txtOSDed58.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58);
            txtOSDed59.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59);
            txtIncreliefus89AOS.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS);
            txtIncomeFrmOthSrc.Text = Conversions.ToString(ITR3.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse);
            // TotOthSrcNoRaceHorse goes through Conversion.Val before formatting. A value that Val
            // cannot read as a number therefore shows as 0 rather than as its raw text.
            txtOtherIncomeOthSource.Text = Conversions.ToString(Conversion.Val(ITR3.ScheduleOS.TotOthSrcNoRaceHorse));
            // The race-horse block is optional. When IncFromOwnHorse is null, its five text boxes
            // keep their previous contents.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncFromOwnHorse))
            {
                txtReceiptRaceHorse.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.Receipts);
                txtDeductionSec57RaceHorse.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.DeductSec57);
                txtOSDed58RaceHor.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58);
                txtOSDed59RaceHor.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59);
                txtBalanceRaceHorseIncome.Text = Conversions.ToString(ITR3.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse);
            }
            // The accrual grid has a fixed layout. Rows 0 to 10 each belong to one income
            // category, always in the order written below. Columns 1 to 5 take that category's
            // five DateRange buckets, and column 0 is never written here. A category whose object
            // is null leaves its row's cells unchanged.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115BBDA))
            {
                sprOSAccruDtls_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3);
            }
            // Row 1 holds the lottery income buckets.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncFrmLottery))
            {
                sprOSAccruDtls_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3);
            }
            // Row 2 holds DividendIncUs115A1ai.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115A1ai))
            {
                sprOSAccruDtls_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3);
            }
            // Row 3 holds DividendIncUs115AC.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115AC))
            {
                sprOSAccruDtls_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3);
            }
            // Row 4 holds DividendIncUs115ACA.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115ACA))
            {
                sprOSAccruDtls_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3);
            }
            // Row 5 holds DividendIncUs115AD1i.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115AD1i))
            {
                sprOSAccruDtls_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3);
            }
            // Row 6 holds DividendDTAA.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendDTAA))
            {
                sprOSAccruDtls_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3);
            }
            // Row 7 holds the notified 89A income buckets.
            if (!Information.IsNothing(ITR3.ScheduleOS.NOT89A))
            {
                sprOSAccruDtls_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3);
            }
            // Row 8 holds online-games income. Its column 2 is read from DateRange.Upto15Of9,
            // while the other columns use the same members as the rows above.
            if (!Information.IsNothing(ITR3.ScheduleOS.IncFrmOnGames))
            {
                sprOSAccruDtls_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[8, 2].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3);
            }
            // Row 9 holds DividendIncUs115A1aA. Like row 8, its column 2 comes from
            // DateRange.Upto15Of9.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115A1aA))
            {
                sprOSAccruDtls_Sheet1.Cells[9, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[9, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9);
                sprOSAccruDtls_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[9, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3);
            }
            // Row 10 is the last fixed row. The sheet must already have at least 11 rows, because
            // no RowCount growth is done for this grid.
            if (!Information.IsNothing(ITR3.ScheduleOS.DividendIncUs115BBDAaiii))
            {
                sprOSAccruDtls_Sheet1.Cells[10, 1].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6);
                sprOSAccruDtls_Sheet1.Cells[10, 2].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9);
                sprOSAccruDtls_Sheet1.Cells[10, 3].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12);
                sprOSAccruDtls_Sheet1.Cells[10, 4].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3);
                sprOSAccruDtls_Sheet1.Cells[10, 5].Text = Conversions.ToString(ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3);
            }
        }
    }
}
