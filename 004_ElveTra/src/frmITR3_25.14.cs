/*
 * Builds the other-sources schedule of an ITR3 return object from this form's text boxes and
 * FarPoint spreadsheet grids. GenerateScheduleOS replaces ITR3.ScheduleOS with a fresh object. It
 * then fills each numeric field by parsing the control text with Conversion.Val and passing the
 * result through the Round extension, so empty or non-numeric boxes become zero. Repeating rows
 * (89A countries, other income, special-rate sources, treaty rows) come from grids read from row 0
 * up to NonEmptyRowCount. The dated accrual breakdowns come from fixed rows of one grid. Totals
 * and balances are copied as displayed rather than recomputed, so the form's own calculations must
 * have run before this call.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Collections.Concurrent;
using System.Data.SqlClient;
using System.Data.SqlTypes;
using ElvaTec;
using OpenQA.Selenium;
using Keys = System.Windows.Forms.Keys;
using static BriteRex.API21.ITR3_25MainJson.ITRJSon;
using File = System.IO.File;
using Microsoft.VisualBasic.CompilerServices;
using System.IO;
using System.Security.Cryptography;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using System.Runtime.CompilerServices;
using System.Security.AccessControl;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.FileIO;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using System.Xml.Serialization;
using static BriteRex.API21.ITR3_25MainJson;
using Button = System.Windows.Forms.Button;
using CheckBox = System.Windows.Forms.CheckBox;
using Control = System.Windows.Forms.Control;
using DataTable = System.Data.DataTable;
using DateTimePicker = System.Windows.Forms.DateTimePicker;
using Font = System.Drawing.Font;
using Label = System.Windows.Forms.Label;
using ListBox = System.Windows.Forms.ListBox;
using RadioButton = System.Windows.Forms.RadioButton;
using TextBox = System.Windows.Forms.TextBox;
using Color = System.Drawing.Color;
using Point = System.Drawing.Point;
using Copy = System.IO.File;
using Operators = Microsoft.VisualBasic.CompilerServices.Operators;


namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills ITR3.ScheduleOS from the current state of the controls. Any earlier ScheduleOS
        /// contents are dropped. A blank control yields zero rather than an error. A list whose
        /// guard below is not met is never assigned and keeps the JSON class's default.
        /// </summary>
        private void GenerateScheduleOS(ref ITR3JSon ITR3)
        {
            // The schedule must be created first, because every later assignment goes through
            // ScheduleOS. Each nested object is created just before its own fields are set.
            ITR3.ScheduleOS = new ScheduleOSJSon();
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson();
            // Conversion.Val reads only the leading numeric part of the text and returns 0 for
            // empty text, so amounts are expected as plain digits: '1500' gives 1500, while text
            // with thousands separators stops at the first comma.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.GrossIncChrgblTaxAtAppRate = (Conversion.Val(txtOtherGrossIncome.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendGross = (Conversion.Val(txtDividendsIncome.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.DividendOthThan22e = (Conversion.Val(txtDividendOthThan22e.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22e = (Conversion.Val(txtDividend22e.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Dividend22f = (Conversion.Val(txtDividend22f.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.InterestGross = (Conversion.Val(txtInterestIncome.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmSavingBank = (Conversion.Val(txtOSbnksaving.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmTermDeposit = (Conversion.Val(txtOSTermDeposit.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmIncmTaxRefund = (Conversion.Val(txtOSTaxRefund.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.NatofPassThrghIncome = (Conversion.Val(txtOSPassInc.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIFirstProviso = (Conversion.Val(txtIntrstSec10XIFirstProviso.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XISecondProviso = (Conversion.Val(txtIntrstSec10XISecondProviso.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIIFirstProviso = (Conversion.Val(txtIntrstSec10XIIFirstProviso.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstSec10XIISecondProviso = (Conversion.Val(txtIntrstSec10XIISecondProviso.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IntrstFrmOthers = (Conversion.Val(txtOSotherinterest.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.RentFromMachPlantBldgs = (Conversion.Val(txtRentalIncome.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Tot562x = (Conversion.Val(txtTot562x.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Aggrtvaluewithoutcons562x = (Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropwithoutcons562x = (Conversion.Val(txtimmovpropwithoutcons562x.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Immovpropinadeqcons562x = (Conversion.Val(txtimmovpropinadeqcons562x.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropwithoutcons562x = (Conversion.Val(txtanyotherpropwithoutcons562x.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Anyotherpropinadeqcons562x = (Conversion.Val(txtanyotherpropinadeqcons562x.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.FamilyPension = (Conversion.Val(txtFamilyPension.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89AOS = (Conversion.Val(txtOSNotified89A.Text).Round());
            // The 89A country list is created when the amount box is positive or the grid holds
            // rows. With an amount of 5000 and an empty grid, the list exists but is empty,
            // because loopTo is -1. With an amount of 0 and two grid rows, both rows are still
            // exported. When neither holds, the list is never assigned.
            if (Conversion.Val(txtOSNotified89A.Text) > 0 | sprOS89A_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS = new List<IncomeNotified89ATypeJson>();
                var loopTo = sprOS89A_Sheet1.NonEmptyRowCount - 1;
                // The counter i is not declared in this method, so the loop uses a class-level
                // variable. After the loop it equals the grid's NonEmptyRowCount, and any other
                // code reading i sees that value.
                for (i = 0; i <= loopTo; i++)
                {
                    var _with1 = new IncomeNotified89ATypeJson();
                    // Column 0 holds a code and a name joined by a dash. Only the part before the
                    // first dash, trimmed, becomes the country code, so 'AB - Name' yields 'AB'.
                    // Text without a dash leaves the code unset, but the row's amount is still
                    // added.
                    if (Strings.Trim(sprOS89A_Sheet1.Cells[i, 0].Text).Contains("-"))
                    {
                        _with1.NOT89ACountrycode = sprOS89A_Sheet1.Cells[i, 0].Text.Split('-')[0].Trim();
                    }

                    // Column 1's Value is parsed the same way as the text boxes, so an empty
                    // amount cell yields 0 and the row is still exported.
                    _with1.NOT89AAmount = (Conversion.Val(sprOS89A_Sheet1.Cells[i, 1].Value).Round());
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotified89ATypeOS.Add(_with1);
                }
            }

            // These 89A and section 56 fields are plain totals with no detail grid, so they are
            // always written, as zero when blank.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedOther89AOS = (Conversion.Val(txtOSOthNotified89A.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncomeNotifiedPrYr89AOS = (Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrBusTRU562xii = (Conversion.Val(txtBussTrust56xii.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.SumRecdPrYrLifIns562xiii = (Conversion.Val(txtLifeIsur56xiii.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AnyOtherIncome = (Conversion.Val(txtOSOthers.Text).Round());
            // Unlike the 89A list, the other-income details depend only on the grid's row count.
            // The AnyOtherIncome total above is written from its own box and is not compared with
            // the sum of these rows.
            if (sprOSOther_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc = new OthersIncJson();
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls = new List<OthersIncJson.OthersIncDtlsJson>();
                // The row bound is narrowed to short to match the short loop counter used here and
                // in the two grid loops below.
                var loopTo1 = (short)(sprOSOther_Sheet1.NonEmptyRowCount - 1);
                for (short j = 0; j <= loopTo1; j++)
                {
                    var _with2 = new OthersIncJson.OthersIncDtlsJson();
                    // The nature text is copied as typed, without trimming, unlike the nature
                    // column of the treaty grid further down.
                    _with2.OthNatOfInc = sprOSOther_Sheet1.Cells[j, 0].Text;
                    _with2.OthAmount = (Conversion.Val(sprOSOther_Sheet1.Cells[j, 1].Value).Round());
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersInc.OthersIncDtls.Add(_with2);
                }
            }

            // IncChargeableSpecialRates comes from its own total box and is independent of the
            // OthersGrossDtls rows exported below.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargeableSpecialRates = (Conversion.Val(txtOSTotSI.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.LtryPzzlChrgblUs115BB = (Conversion.Val(txtWinningFromLotteries.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBJ = (Conversion.Val(txtWinningonlinegame.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChrgblUs115BBE = (Conversion.Val(txtOSTot115BBE.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.CashCreditsUs68 = (Conversion.Val(txtOS68.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndInvstmntsUs69 = (Conversion.Val(txtOS69.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndMoneyUs69A = (Conversion.Val(txtOS69A.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnDsclsdInvstmntsUs69B = (Conversion.Val(txtOS69B.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.UnExplndExpndtrUs69C = (Conversion.Val(txtOS69C.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtBrwdRepaidOnHundiUs69D = (Conversion.Val(txtOS69D.Text).Round());
            // The PF container is always created, so the two totals below are written even when
            // both are zero. Only its detail list is conditional.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson();
            // One detail row is emitted when either the tax or the income amount is non-zero,
            // negatives included. It carries the assessment year exactly as shown in the combo
            // box. It also carries the same two parsed amounts used for the totals, so the detail
            // row and the totals always agree.
            if (Conversion.Val(txtOSPFTax.Text) != 0 | Conversion.Val(txtOSPFIncome.Text) != 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TaxAccmltdBalRecPFDtls = new List<ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson>() { new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.TaxAccumulatedBalRecPFJson.TaxAccmltdBalRecPFDtlsJson {AssessmentYear=cboOSPFAY.Text,IncomeBenefit=(Conversion.Val(txtOSPFIncome.Text).Round()),TaxBenefit=(Conversion.Val(txtOSPFTax.Text).Round()) } };
            }
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalIncomeBenefit = (Conversion.Val(txtOSPFIncome.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.TaxAccumulatedBalRecPF.TotalTaxBenefit = (Conversion.Val(txtOSPFTax.Text).Round());
            // OthersGross takes its figure from txtIncChrgAtSpecialRate, a different box from
            // txtOSTotSI, which feeds IncChargeableSpecialRates.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGross = (Conversion.Val(txtIncChrgAtSpecialRate.Text).Round());
            if (sprOSSI_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls = new List<ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson>();
                var loopTo2 = (short)(sprOSSI_Sheet1.NonEmptyRowCount - 1);
                for (short j = 0; j <= loopTo2; j++)
                {
                    var _with3 = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.OthersGrossDtlsJson();
                    // The description comes from the cell's Value converted to string, while the
                    // amount is parsed from that cell's neighbour with Val.
                    _with3.SourceDescription = Conversions.ToString(sprOSSI_Sheet1.Cells[j, 0].Value);
                    _with3.SourceAmount = (Conversion.Val(sprOSSI_Sheet1.Cells[j, 1].Value).Round());
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.OthersGrossDtls.Add(_with3);
                }
            }

            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.PassThrIncOSChrgblSplRate = (Conversion.Val(txtOS_SI_PassIncome.Text).Round());
            // The special-rate container is always created and its DTAA total always written. Only
            // the treaty detail list depends on the grid having rows.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson();
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.TotalAmtTaxUsDTAASchOs = (Conversion.Val(txtDTAA.Text).Round());
            if (sprOS2_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson();
                ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS = new List<ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson>();
                var loopTo3 = (short)(sprOS2_Sheet1.NonEmptyRowCount - 1);
                // Each treaty grid row maps columns 0 to 9 in this order: amount, nature, country
                // name, country code, article, treaty rate, residency-certificate flag, item
                // number, Act rate and applicable rate. Changing the grid's column order means
                // changing these indexes.
                for (short k = 0; k <= loopTo3; k++)
                {
                    ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson _obj1 = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.IncChargblSplRateOSJson.NRIOsDTAAJson.NRIDTAADtlsSchOSJson();
                    _obj1.DTAAamt = (Conversion.Val(sprOS2_Sheet1.Cells[k, 0].Value).Round());
                    _obj1.NatureOfIncome = sprOS2_Sheet1.Cells[k, 1].Text.Trim();
                    _obj1.CountryName = sprOS2_Sheet1.Cells[k, 2].Text;
                    _obj1.CountryCodeExcludingIndia = sprOS2_Sheet1.Cells[k, 3].Text;
                    _obj1.DTAAarticle = sprOS2_Sheet1.Cells[k, 4].Text;
                    // Rates keep two decimals through Math.Round, which by default rounds
                    // midpoints to even: 0.125 becomes 0.12 and 0.375 becomes 0.38. Amounts use
                    // the Round extension instead.
                    _obj1.RateAsPerTreaty = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[k, 5].Value), 2);
                    // CompareString against the empty string works as a non-empty test. When the
                    // cell has text, only its first character is kept, so 'Yes' becomes 'Y'.
                    // Otherwise an empty string is written, so the field is never left unset.
                    if (Operators.CompareString(sprOS2_Sheet1.Cells[k, 6].Text, "", false) != 0)
                    {
                        _obj1.TaxRescertifiedFlag = Strings.Left(sprOS2_Sheet1.Cells[k, 6].Text, 1);
                    }
                    else
                    {
                        _obj1.TaxRescertifiedFlag = "";
                    }

                    if (Operators.CompareString(sprOS2_Sheet1.Cells[k, 7].Text, "", false) != 0)
                    {
                        // Emptiness is tested on the cell's Text, but the value written is the
                        // cell's Value converted to string.
                        _obj1.ItemNoincl = Conversions.ToString(sprOS2_Sheet1.Cells[k, 7].Value);
                    }
                    else
                    {
                        _obj1.ItemNoincl = "";
                    }

                    // The Act rate and the applicable rate use the same two-decimal rounding, and
                    // an empty rate cell gives 0.
                    _obj1.RateAsPerITAct = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[k, 8].Value), 2);
                    _obj1.ApplicableRate = Math.Round(Conversion.Val(sprOS2_Sheet1.Cells[k, 9].Value), 2);
                    ITR3.ScheduleOS.IncOthThanOwnRaceHorse.IncChargblSplRateOS.NRIOsDTAA.NRIDTAADtlsSchOS.Add(_obj1);
                }
            }

            // Deductions are copied one field at a time. TotDeductions comes from its own text box
            // rather than being summed from the fields above, so the form must keep that box
            // consistent with them.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions = new ScheduleOSJSon.IncOthThanOwnRaceHorseJson.DeductionsJSon();
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Expenses = (Conversion.Val(txtExpensesSec57.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.IntExp57 = (Conversion.Val(txtIntExp57.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.UsrIntExp57 = (Conversion.Val(txtUsrIntExp57.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.DeductionUs57iia = (Conversion.Val(txtDeductionUs57iia.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.Depreciation = (Conversion.Val(txtDepreciationSec57.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Deductions.TotDeductions = (Conversion.Val(txtTotalSec57.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.AmtNotDeductibleUs58 = (Conversion.Val(txtOSDed58.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.ProfitChargTaxUs59 = (Conversion.Val(txtOSDed59.Text).Round());
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.Increliefus89AOS = (Conversion.Val(txtIncreliefus89AOS.Text).Round());
            // Balance and total lines are read from form boxes, and this method does no
            // arithmetic, so totals that are out of date on screen are exported as they are.
            ITR3.ScheduleOS.IncOthThanOwnRaceHorse.BalanceNoRaceHorse = (Conversion.Val(txtIncomeFrmOthSrc.Text).Round());
            ITR3.ScheduleOS.TotOthSrcNoRaceHorse = (Conversion.Val(txtOtherIncomeOthSource.Text).Round());
            // The race-horse block is always created and filled, even when every one of its boxes
            // is blank.
            ITR3.ScheduleOS.IncFromOwnHorse = new ScheduleOSJSon.IncFromOwnHorseJson();
            ITR3.ScheduleOS.IncFromOwnHorse.Receipts = (Conversion.Val(txtReceiptRaceHorse.Text).Round());
            ITR3.ScheduleOS.IncFromOwnHorse.DeductSec57 = (Conversion.Val(txtDeductionSec57RaceHorse.Text).Round());
            ITR3.ScheduleOS.IncFromOwnHorse.AmtNotDeductibleUs58 = (Conversion.Val(txtOSDed58RaceHor.Text).Round());
            ITR3.ScheduleOS.IncFromOwnHorse.ProfitChargTaxUs59 = (Conversion.Val(txtOSDed59RaceHor.Text).Round());
            ITR3.ScheduleOS.IncFromOwnHorse.BalanceOwnRaceHorse = (Conversion.Val(txtBalanceRaceHorseIncome.Text).Round());
            // IncChargeable is the overall other-sources figure as displayed and is not derived
            // here.
            ITR3.ScheduleOS.IncChargeable = (Conversion.Val(txtOtherSourceIncome.Text).Round());
            // The accrual grid sprOSAccruDtls is addressed by fixed row. Row 0 feeds this
            // category, and rows 1 through 10 feed the categories that follow, in order. Columns 1
            // to 5 are the five date periods, and column 0 is never read. Inserting or reordering
            // grid rows shifts every mapping below.
            ITR3.ScheduleOS.DividendIncUs115BBDA = new ScheduleOSJSon.DividendIncUs115BBDAJson();
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange = new DateRangeTypeOSJson();
            // For each category, column 1 maps to Upto15Of6 and column 2 to the second period.
            // Column 3 maps to Up16Of9To15Of12, column 4 to Up16Of12To15Of3 and column 5 to
            // Up16Of3To31Of3.
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Upto15Of6 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 1].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of6To15Of9 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 2].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of9To15Of12 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 3].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of12To15Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 4].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115BBDA.DateRange.Up16Of3To31Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[0, 5].Value).Round());
            ITR3.ScheduleOS.IncFrmLottery = new ScheduleOSJSon.IncFrmLotteryJson();
            ITR3.ScheduleOS.IncFrmLottery.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Upto15Of6 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 1].Value).Round());
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of6To15Of9 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 2].Value).Round());
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of9To15Of12 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 3].Value).Round());
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of12To15Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 4].Value).Round());
            ITR3.ScheduleOS.IncFrmLottery.DateRange.Up16Of3To31Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[1, 5].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115A1ai = new ScheduleOSJSon.DividendIncUs115A1aiJson();
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Upto15Of6 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 1].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of6To15Of9 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 2].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of9To15Of12 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 3].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of12To15Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 4].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115A1ai.DateRange.Up16Of3To31Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[2, 5].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115AC = new ScheduleOSJSon.DividendIncUs115ACJson();
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Upto15Of6 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 1].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of6To15Of9 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 2].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of9To15Of12 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 3].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of12To15Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 4].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115AC.DateRange.Up16Of3To31Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[3, 5].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115ACA = new ScheduleOSJSon.DividendIncUs115ACAJson();
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Upto15Of6 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 1].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of6To15Of9 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 2].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of9To15Of12 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 3].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of12To15Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 4].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115ACA.DateRange.Up16Of3To31Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[4, 5].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115AD1i = new ScheduleOSJSon.DividendIncUs115AD1iJson();
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Upto15Of6 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 1].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of6To15Of9 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 2].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of9To15Of12 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 3].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of12To15Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 4].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115AD1i.DateRange.Up16Of3To31Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[5, 5].Value).Round());
            ITR3.ScheduleOS.DividendDTAA = new ScheduleOSJSon.DividendDTAAJSon();
            ITR3.ScheduleOS.DividendDTAA.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendDTAA.DateRange.Upto15Of6 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 1].Value).Round());
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of6To15Of9 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 2].Value).Round());
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of9To15Of12 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 3].Value).Round());
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of12To15Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 4].Value).Round());
            ITR3.ScheduleOS.DividendDTAA.DateRange.Up16Of3To31Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[6, 5].Value).Round());
            ITR3.ScheduleOS.NOT89A = new ScheduleOSJSon.NOT89AJson();
            ITR3.ScheduleOS.NOT89A.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.NOT89A.DateRange.Upto15Of6 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 1].Value).Round());
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of6To15Of9 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 2].Value).Round());
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of9To15Of12 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 3].Value).Round());
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of12To15Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 4].Value).Round());
            ITR3.ScheduleOS.NOT89A.DateRange.Up16Of3To31Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[7, 5].Value).Round());
            // Rows 8 and 9 use DateRangeTypeJson, whose second period is named Upto15Of9 instead
            // of Up16Of6To15Of9. For these two categories, column 2 therefore lands in a
            // differently named property.
            ITR3.ScheduleOS.IncFrmOnGames = new ScheduleOSJSon.IncFrmOnGamesJson();
            ITR3.ScheduleOS.IncFrmOnGames.DateRange = new DateRangeTypeJson();
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of6 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 1].Value).Round());
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Upto15Of9 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 2].Value).Round());
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of9To15Of12 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 3].Value).Round());
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of12To15Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 4].Value).Round());
            ITR3.ScheduleOS.IncFrmOnGames.DateRange.Up16Of3To31Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[8, 5].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115A1aA = new ScheduleOSJSon.DividendIncUs115A1aAJson();
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange = new DateRangeTypeJson();
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of6 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 1].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Upto15Of9 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 2].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of9To15Of12 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 3].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of12To15Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 4].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115A1aA.DateRange.Up16Of3To31Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[9, 5].Value).Round());
            // Row 10 is the last accrual row read, and it goes back to DateRangeTypeOSJson with
            // the Up16Of6To15Of9 period name.
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii = new ScheduleOSJSon.DividendIncUs115BBDAaiiiJson();
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange = new DateRangeTypeOSJson();
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Upto15Of6 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 1].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of6To15Of9 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 2].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of9To15Of12 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 3].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of12To15Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 4].Value).Round());
            ITR3.ScheduleOS.DividendIncUs115BBDAaiii.DateRange.Up16Of3To31Of3 = (Conversion.Val(sprOSAccruDtls_Sheet1.Cells[10, 5].Value).Round());
        }
    }
}
