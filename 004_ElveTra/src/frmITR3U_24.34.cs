/*
 * Loads several schedules of a parsed return object into this form's spreadsheet grids and text
 * boxes. ScheduleSPI rows go to sprMinorIncome, ScheduleSI rows to sprIncChargebleIT3, ScheduleEI
 * figures to text boxes and to the sprEIagri, sprOtherExemptDetails and sprEmtDTAA grids,
 * SchedulePTI income heads to sprPTI, and ScheduleIF partner rows to sprSchIFPartenerDetail. The
 * one method walks the schedules in that fixed order, skips any whose object is null, and reuses
 * one short counter, reset before each grid, as the next row to write. Several grids are grown one
 * row per check as entries arrive, so they can end with spare empty rows. The change handlers of
 * the SI and PTI grids are then called directly so that their own logic runs on the imported data,
 * while totals shown in text boxes are copied from the JSON rather than summed here.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR3U_24MainJson;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        /// <summary>
        /// The ITR3 argument is only read here and never reassigned, so passing it by ref has no
        /// effect on the caller's variable in this code. Existing grid content is not cleared
        /// first: rows are overwritten from index 0, and any rows beyond the imported ones keep
        /// their old values.
        /// </summary>
        private void ImportScheduleSI_SPI(ref ITRJSon.ITR3JSon ITR3)
        {
            // iRow is a short and every increment below is checked, so an OverflowException is
            // thrown if any one grid would need more than 32767 rows. It is reset to 0 before each
            // grid, so every section starts writing at the top row.
            short iRow = 0;
            // PAN, BusOrPAN and BIZ are only used inside the SchedulePTI loop, where they hold the
            // current entry's identifying fields so that every row produced from that entry
            // repeats them.
            string PAN;
            string BusOrPAN;
            string BIZ;
            // Both the schedule and its SpecifiedPerson list must be present; if either is null,
            // the section is skipped silently and the grid is left as it was.
            if (Information.IsNothing(ITR3.ScheduleSPI) == false)
            {
                if (Information.IsNothing(ITR3.ScheduleSPI.SpecifiedPerson) == false)
                {
                    foreach (ITRJSon.ScheduleSPIJSon.SpecifiedPersonJson SPIJson in ITR3.ScheduleSPI.SpecifiedPerson)
                    {
                        // This growth test compares the total entry count, not the current row,
                        // with RowCount - 1 and adds at most one row per iteration. For example, 3
                        // persons and a starting RowCount of 2 give 3 >= 1 (RowCount 3), then 3 >=
                        // 2 (RowCount 4), then 3 >= 3 (RowCount 5), so the grid ends with two rows
                        // beyond the data.
                        if (ITR3.ScheduleSPI.SpecifiedPerson.Count >= checked(sprMinorIncome_Sheet1.RowCount - 1))
                            sprMinorIncome_Sheet1.RowCount += 1;
                        // A second growth check is based on the current row against
                        // NonEmptyRowCount, which depends on how many rows already hold data
                        // rather than on the grid's size, so it can add a further row.
                        if (iRow >= checked(sprMinorIncome_Sheet1.NonEmptyRowCount - 1))
                            sprMinorIncome_Sheet1.RowCount += 1;
                        sprMinorIncome_Sheet1.Cells[(int)iRow, 0].Text = SPIJson.SpecifiedPersonName;
                        sprMinorIncome_Sheet1.Cells[(int)iRow, 1].Text = SPIJson.PANofSpecPerson;
                        sprMinorIncome_Sheet1.Cells[(int)iRow, 2].Text = SPIJson.AaadhaarOfSpecPerson;
                        sprMinorIncome_Sheet1.Cells[(int)iRow, 3].Text = SPIJson.ReltnShip;
                        // AmtIncluded is written as display text through Conversions.ToString,
                        // while column 5 below receives the raw HeadIncIncluded object through
                        // Value instead of Text.
                        sprMinorIncome_Sheet1.Cells[(int)iRow, 4].Text = Conversions.ToString(SPIJson.AmtIncluded);
                        sprMinorIncome_Sheet1.Cells[(int)iRow, 5].Value = SPIJson.HeadIncIncluded;
                        iRow = checked((short)(iRow + 1));
                    }
                }
            }
            // The counter is reset here so that the SI grid starts at row 0, regardless of how
            // many SPI rows were written.
            iRow = 0;
            if (Information.IsNothing(ITR3.ScheduleSI) == false)
            {
                foreach (ITRJSon.ScheduleSIJson.SplCodeRateTaxJson SIJson in ITR3.ScheduleSI.SplCodeRateTax)
                {
                    // Only entries whose SplRateInc parses to a positive number are written.
                    // Conversion.Val reads the leading numeric part of the value and gives 0 when
                    // there is none, so zero, negative or non-numeric entries are skipped and take
                    // no row.
                    if (Conversion.Val(SIJson.SplRateInc) > 0.0)
                    {
                        // This grid grows only when the row to write is exactly at the end (iRow
                        // equal to RowCount), so unlike most sections it gains no spare row.
                        if (iRow >= sprIncChargebleIT3_Sheet1.RowCount)
                            sprIncChargebleIT3_Sheet1.RowCount += 1;
                        sprIncChargebleIT3_Sheet1.Cells[(int)iRow, 0].Value = SIJson.SecCode;
                        // The rate is stored in the grid as a fraction: a SplRatePercent of "30"
                        // is written as 0.3, and a value that Val cannot parse is written as 0.
                        sprIncChargebleIT3_Sheet1.Cells[(int)iRow, 1].Text = Conversions.ToString(Conversion.Val(SIJson.SplRatePercent) / 100);
                        sprIncChargebleIT3_Sheet1.Cells[(int)iRow, 2].Text = Conversions.ToString(SIJson.SplRateInc);
                        sprIncChargebleIT3_Sheet1.Cells[(int)iRow, 3].Text = Conversions.ToString(SIJson.SplTaxIncome);
                        sprIncChargebleIT3_Sheet1.Cells[(int)iRow, 4].Text = Conversions.ToString(SIJson.SplRateIncTax);
                        // When the JSON gives no taxable income for this row, column 3 is
                        // recomputed from clsITRCalc.SIRate and capped at SplRateInc. For example,
                        // if SIRate returns 1200 and SplRateInc is 1000, the cell gets 1000; if
                        // SIRate returns 800, it gets 800.
                        if (Conversion.Val(SIJson.SplTaxIncome) == 0.0 & Conversion.Val(SIJson.SplRateInc) > 0.0)
                        {
                            // A fresh calculator is created for each such row, and SIRate is
                            // called once for the comparison and again for the value written.
                            var objCalc = new clsITRCalc();
                            if (objCalc.SIRate(SIJson.SplRateIncTax, SIJson.SplRatePercent) > Conversion.Val(SIJson.SplRateInc))
                            {
                                sprIncChargebleIT3_Sheet1.Cells[(int)iRow, 3].Text = Conversions.ToString(SIJson.SplRateInc);
                            }
                            else
                            {
                                sprIncChargebleIT3_Sheet1.Cells[(int)iRow, 3].Text = Conversions.ToString(objCalc.SIRate(SIJson.SplRateIncTax, SIJson.SplRatePercent));
                            }
                        }
                        iRow = checked((short)(iRow + 1));
                    }
                }
                // The total text box takes TotSplRateInc straight from the JSON, not a sum of the
                // rows just written.
                txtSITotInc.Text = Conversions.ToString(ITR3.ScheduleSI.TotSplRateInc);
                // The grid's Change handler is invoked directly, with a new placeholder object as
                // sender and event arguments naming cell (0, 0), so whatever that handler derives
                // from the grid is run once after all SI rows are in place. It is reached only
                // when ScheduleSI is present.
                sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
            }
            if (Information.IsNothing(ITR3.ScheduleEI) == false)
            {
                // These ScheduleEI amounts are copied into text boxes one by one, each converted
                // with Conversions.ToString, without any calculation.
                txtInterestExmptIncome.Text = Conversions.ToString(ITR3.ScheduleEI.InterestInc);
                txtNetAgriIncome.Text = Conversions.ToString(ITR3.ScheduleEI.GrossAgriRecpt);
                txtExpenditureIncome.Text = Conversions.ToString(ITR3.ScheduleEI.ExpIncAgri);
                txtUnabsorbedAgriIncome.Text = Conversions.ToString(ITR3.ScheduleEI.UnabAgriLossPrev8);
                txtAgriIncRule7and8.Text = Conversions.ToString(ITR3.ScheduleEI.AgriIncRule7and8);
                txtGrossAgri.Text = Conversions.ToString(ITR3.ScheduleEI.NetAgriIncOrOthrIncRule7);
                iRow = 0;
                // Land rows are written only when ExcNetAgriInc is present; its ExcNetAgriIncDtls
                // list is then looped over directly.
                if (Information.IsNothing(ITR3.ScheduleEI.ExcNetAgriInc) == false)
                {
                    foreach (ITRJSon.ScheduleEIJSon.ExcNetAgriIncJson.ExcNetAgriIncDtlsJson eiAgriJson in ITR3.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                    {
                        // The same pair of growth checks as in the SPI grid is used here: one on
                        // the total count and one on the current row. Both compare against
                        // RowCount - 1, so the grid keeps a spare row after the data.
                        if (ITR3.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls.Count >= checked(sprEIagri_Sheet1.RowCount - 1))
                            sprEIagri_Sheet1.RowCount += 1;
                        if (iRow >= checked(sprEIagri_Sheet1.RowCount - 1))
                            sprEIagri_Sheet1.RowCount += 1;
                        sprEIagri_Sheet1.Cells[(int)iRow, 0].Text = eiAgriJson.NameOfDistrict;
                        sprEIagri_Sheet1.Cells[(int)iRow, 1].Text = Conversions.ToString(eiAgriJson.PinCode);
                        sprEIagri_Sheet1.Cells[(int)iRow, 2].Text = Conversions.ToString(eiAgriJson.MeasurementOfLand);
                        // The ownership and irrigation flags go in through Value rather than Text,
                        // so the cells receive the JSON objects as they are.
                        sprEIagri_Sheet1.Cells[(int)iRow, 3].Value = eiAgriJson.AgriLandOwnedFlag;
                        sprEIagri_Sheet1.Cells[(int)iRow, 4].Value = eiAgriJson.AgriLandIrrigatedFlag;
                        iRow = checked((short)(iRow + 1));
                    }
                }

                // sprOtherExemptDetails is filled from two sources in sequence, sharing one
                // counter, so the dividend row, when present, always sits at row 0 and the detail
                // rows follow it.
                iRow = 0;
                if (Information.IsNothing(ITR3.ScheduleEI.OthersInc) == false)
                {
                    // The dividend row is written only when OthDividendAmt is non-zero; with a
                    // zero amount, the detail rows start at row 0 instead.
                    if (ITR3.ScheduleEI.OthersInc.OthDividendAmt != 0L)
                    {
                        if (iRow >= checked(sprOtherExemptDetails_Sheet1.RowCount - 1))
                            sprOtherExemptDetails_Sheet1.RowCount += 1;
                        sprOtherExemptDetails_Sheet1.Cells[(int)iRow, 0].Value = ITR3.ScheduleEI.OthersInc.NatureofDescDivName;
                        sprOtherExemptDetails_Sheet1.Cells[(int)iRow, 1].Text = Conversions.ToString(ITR3.ScheduleEI.OthersInc.OthDividendAmt);
                        iRow = checked((short)(iRow + 1));
                    }
                    if (Information.IsNothing(ITR3.ScheduleEI.OthersInc.OthersIncDtls) == false)
                    {
                        foreach (ITRJSon.OthersIncDtlsExemptJson.OthersIncDtlsEIJson osJson in ITR3.ScheduleEI.OthersInc.OthersIncDtls)
                        {
                            // The growth checks here again compare the detail count and then the
                            // shared row counter against RowCount - 1. Because the counter may
                            // already be at 1 after the dividend row, the second check is the one
                            // that guarantees room for the last detail row.
                            if (ITR3.ScheduleEI.OthersInc.OthersIncDtls.Count >= checked(sprOtherExemptDetails_Sheet1.RowCount - 1))
                                sprOtherExemptDetails_Sheet1.RowCount += 1;
                            if (iRow >= checked(sprOtherExemptDetails_Sheet1.RowCount - 1))
                                sprOtherExemptDetails_Sheet1.RowCount += 1;
                            sprOtherExemptDetails_Sheet1.Cells[(int)iRow, 0].Value = osJson.NatureDesc;
                            sprOtherExemptDetails_Sheet1.Cells[(int)iRow, 1].Text = Conversions.ToString(osJson.OthAmount);
                            sprOtherExemptDetails_Sheet1.Cells[(int)iRow, 2].Text = osJson.OthNatOfInc;
                            iRow = checked((short)(iRow + 1));
                        }
                    }
                }
                // Others is copied only when it is not null, so a missing value leaves the text
                // box's previous content unchanged.
                if (Information.IsNothing(ITR3.ScheduleEI.Others) == false)
                {
                    txtOtherExemptIncome.Text = Conversions.ToString(ITR3.ScheduleEI.Others);
                }

                iRow = 0;
                // The DTAA rows need both the container and its details list; either one being
                // null leaves the grid as it was.
                if (Information.IsNothing(ITR3.ScheduleEI.IncNotChrgblAsPerDTAA) == false)
                {
                    if (Information.IsNothing(ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls) == false)
                    {
                        foreach (ITRJSon.ScheduleEIJSon.IncNotChrgblAsPerDTAAJson.IncNotChrgblAsPerDTAADtlsJson dtaaJson in ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                        {
                            if (ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls.Count >= checked(sprEmtDTAA_Sheet1.RowCount - 1))
                                sprEmtDTAA_Sheet1.RowCount += 1;
                            if (iRow >= checked(sprEmtDTAA_Sheet1.RowCount - 1))
                                sprEmtDTAA_Sheet1.RowCount += 1;
                            sprEmtDTAA_Sheet1.Cells[(int)iRow, 0].Text = Conversions.ToString(dtaaJson.AmountOfIncome);
                            sprEmtDTAA_Sheet1.Cells[(int)iRow, 1].Text = dtaaJson.NatureOfIncome;
                            sprEmtDTAA_Sheet1.Cells[(int)iRow, 2].Text = dtaaJson.CountryName;
                            sprEmtDTAA_Sheet1.Cells[(int)iRow, 3].Text = dtaaJson.CountryCodeExcludingIndia;
                            sprEmtDTAA_Sheet1.Cells[(int)iRow, 4].Text = dtaaJson.ArticleOfDTAA;
                            // HeadOfIncome and TRCFlag are set through Value, like the other flag
                            // or choice columns in this method, while the descriptive fields go in
                            // as Text.
                            sprEmtDTAA_Sheet1.Cells[(int)iRow, 5].Value = dtaaJson.HeadOfIncome;
                            sprEmtDTAA_Sheet1.Cells[(int)iRow, 6].Value = dtaaJson.TRCFlag;
                            iRow = checked((short)(iRow + 1));
                        }
                    }
                }

                // These two totals are copied from the JSON whenever ScheduleEI is present, even
                // if none of its detail grids received rows.
                txtExemptPass.Text = Conversions.ToString(ITR3.ScheduleEI.PassThrIncNotChrgblTax);
                txtISchEITotal.Text = Conversions.ToString(ITR3.ScheduleEI.TotalExemptInc);
            }
            // The PTI grid is filled as a flat list: each SchedulePTIDtls entry can produce up to
            // ten rows, one for each income head with a non-zero amount. Column 3 names the head,
            // and columns 0 to 2 repeat the entry's identifying fields.
            iRow = 0;
            if (Information.IsNothing(ITR3.SchedulePTI) == false)
            {
                foreach (ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson PTIJson in ITR3.SchedulePTI.SchedulePTIDtls)
                {
                    // Two growth checks run before any head is written, one against RowCount and
                    // one against RowCount - 1, so the grid can gain up to two rows for an entry
                    // even if all of its heads turn out to be zero.
                    if (iRow >= sprPTI_Sheet1.RowCount)
                        sprPTI_Sheet1.RowCount += 1;
                    PAN = PTIJson.InvstmntCvrdUs115UA115UB;
                    BIZ = PTIJson.BusinessName;
                    BusOrPAN = PTIJson.BusinessPAN;
                    if (iRow >= checked(sprPTI_Sheet1.RowCount - 1))
                        sprPTI_Sheet1.RowCount += 1;
                    // Each head follows the same pattern: it is skipped when null or when Val of
                    // AmountOfInc is 0. Otherwise it writes the amount, loss share, net income or
                    // loss and TDS into columns 5 to 8, then moves to the next row. For example,
                    // an entry with only house property and LTCG_Sec112A amounts yields two rows,
                    // labelled "House Property" and "LTCG_Sec112A".
                    if (Information.IsNothing(PTIJson.IncFromHP) == false && Conversion.Val(PTIJson.IncFromHP.AmountOfInc) != 0.0)
                    {
                        sprPTI_Sheet1.Cells[(int)iRow, 0].Value = PAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 1].Text = BIZ;
                        sprPTI_Sheet1.Cells[(int)iRow, 2].Text = BusOrPAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 3].Text = "House Property";
                        sprPTI_Sheet1.Cells[(int)iRow, 5].Text = Conversions.ToString(PTIJson.IncFromHP.AmountOfInc);
                        sprPTI_Sheet1.Cells[(int)iRow, 6].Text = Conversions.ToString(PTIJson.IncFromHP.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[(int)iRow, 7].Text = Conversions.ToString(PTIJson.IncFromHP.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[(int)iRow, 8].Text = Conversions.ToString(PTIJson.IncFromHP.TDSAmount);
                        iRow = checked((short)(iRow + 1));
                    }
                    if (Information.IsNothing(PTIJson.CapitalGainsPTI.STCG_Sec111A) == false && Conversion.Val(PTIJson.CapitalGainsPTI.STCG_Sec111A.AmountOfInc) != 0.0)
                    {
                        if (iRow >= checked(sprPTI_Sheet1.RowCount - 1))
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[(int)iRow, 0].Value = PAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 1].Text = BIZ;
                        sprPTI_Sheet1.Cells[(int)iRow, 2].Text = BusOrPAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 3].Text = "STCG_Sec111A";
                        sprPTI_Sheet1.Cells[(int)iRow, 5].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                        sprPTI_Sheet1.Cells[(int)iRow, 6].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[(int)iRow, 7].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[(int)iRow, 8].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                        iRow = checked((short)(iRow + 1));
                    }
                    // For STCG_Others, the grid is grown before the amount is tested, so a present
                    // but zero-amount head can still add a row that stays empty.
                    if (Information.IsNothing(PTIJson.CapitalGainsPTI.STCG_Others) == false)
                    {
                        if (iRow >= checked(sprPTI_Sheet1.RowCount - 1))
                            sprPTI_Sheet1.RowCount += 1;
                        if (Conversion.Val(PTIJson.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0.0)
                        {
                            sprPTI_Sheet1.Cells[(int)iRow, 0].Value = PAN;
                            sprPTI_Sheet1.Cells[(int)iRow, 1].Text = BIZ;
                            sprPTI_Sheet1.Cells[(int)iRow, 2].Text = BusOrPAN;
                            sprPTI_Sheet1.Cells[(int)iRow, 3].Text = "STCG_Others";
                            sprPTI_Sheet1.Cells[(int)iRow, 5].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.STCG_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[(int)iRow, 6].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[(int)iRow, 7].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[(int)iRow, 8].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.STCG_Others.TDSAmount);
                            iRow = checked((short)(iRow + 1));
                        }
                    }
                    if (Information.IsNothing(PTIJson.CapitalGainsPTI.LTCG_Sec112A) == false && Conversion.Val(PTIJson.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0.0)
                    {
                        if (iRow >= checked(sprPTI_Sheet1.RowCount - 1))
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[(int)iRow, 0].Value = PAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 1].Text = BIZ;
                        sprPTI_Sheet1.Cells[(int)iRow, 2].Text = BusOrPAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 3].Text = "LTCG_Sec112A";
                        sprPTI_Sheet1.Cells[(int)iRow, 5].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                        sprPTI_Sheet1.Cells[(int)iRow, 6].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[(int)iRow, 7].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[(int)iRow, 8].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                        iRow = checked((short)(iRow + 1));
                    }
                    // LTCG_Others has the same order as STCG_Others: the grid grows first, and the
                    // row is written only if the amount is non-zero.
                    if (Information.IsNothing(PTIJson.CapitalGainsPTI.LTCG_Others) == false)
                    {
                        if (iRow >= checked(sprPTI_Sheet1.RowCount - 1))
                            sprPTI_Sheet1.RowCount += 1;
                        if (Conversion.Val(PTIJson.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0.0)
                        {
                            sprPTI_Sheet1.Cells[(int)iRow, 0].Value = PAN;
                            sprPTI_Sheet1.Cells[(int)iRow, 1].Text = BIZ;
                            sprPTI_Sheet1.Cells[(int)iRow, 2].Text = BusOrPAN;
                            sprPTI_Sheet1.Cells[(int)iRow, 3].Text = "LTCG_Others";
                            sprPTI_Sheet1.Cells[(int)iRow, 5].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[(int)iRow, 6].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[(int)iRow, 7].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[(int)iRow, 8].Text = Conversions.ToString(PTIJson.CapitalGainsPTI.LTCG_Others.TDSAmount);
                            iRow = checked((short)(iRow + 1));
                        }
                    }
                    // Sec23FBB writes no value to column 6, so that cell keeps whatever it held
                    // before.
                    if (Information.IsNothing(PTIJson.IncClmdPTI.Sec23FBB) == false && Conversion.Val(PTIJson.IncClmdPTI.Sec23FBB.AmountOfInc) != 0.0)
                    {
                        if (iRow >= checked(sprPTI_Sheet1.RowCount - 1))
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[(int)iRow, 0].Value = PAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 1].Text = BIZ;
                        sprPTI_Sheet1.Cells[(int)iRow, 2].Text = BusOrPAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 3].Text = "Sec23FBB";
                        sprPTI_Sheet1.Cells[(int)iRow, 5].Text = Conversions.ToString(PTIJson.IncClmdPTI.Sec23FBB.AmountOfInc);
                        sprPTI_Sheet1.Cells[(int)iRow, 7].Text = Conversions.ToString(PTIJson.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[(int)iRow, 8].Text = Conversions.ToString(PTIJson.IncClmdPTI.Sec23FBB.TDSAmount);
                        iRow = checked((short)(iRow + 1));
                    }
                    // For the section B and C heads, the amounts come from the nested
                    // SecBCIncExmptDtl object, but the presence test is on the outer object.
                    // Column 4, unused by the other heads, receives that object's SectionCode.
                    if (Information.IsNothing(PTIJson.IncClmdPTI.SecBIncExmptDtl) == false && Conversion.Val(PTIJson.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
                    {
                        if (iRow >= checked(sprPTI_Sheet1.RowCount - 1))
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[(int)iRow, 0].Value = PAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 1].Text = BIZ;
                        sprPTI_Sheet1.Cells[(int)iRow, 2].Text = BusOrPAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 3].Text = "SectionBIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[(int)iRow, 4].Text = PTIJson.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[(int)iRow, 5].Text = Conversions.ToString(PTIJson.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[(int)iRow, 6].Text = Conversions.ToString(PTIJson.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[(int)iRow, 7].Text = Conversions.ToString(PTIJson.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[(int)iRow, 8].Text = Conversions.ToString(PTIJson.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        iRow = checked((short)(iRow + 1));
                    }
                    if (Information.IsNothing(PTIJson.IncClmdPTI.SecCIncExmptDtl) == false && Conversion.Val(PTIJson.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0.0)
                    {
                        if (iRow >= checked(sprPTI_Sheet1.RowCount - 1))
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[(int)iRow, 0].Value = PAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 1].Text = BIZ;
                        sprPTI_Sheet1.Cells[(int)iRow, 2].Text = BusOrPAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 3].Text = "SectionCIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[(int)iRow, 4].Text = PTIJson.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[(int)iRow, 5].Text = Conversions.ToString(PTIJson.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[(int)iRow, 6].Text = Conversions.ToString(PTIJson.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[(int)iRow, 7].Text = Conversions.ToString(PTIJson.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[(int)iRow, 8].Text = Conversions.ToString(PTIJson.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        iRow = checked((short)(iRow + 1));
                    }
                    // The dividend and other-sources heads also leave column 6 unwritten, and they
                    // fill only the amount, net income or loss and TDS.
                    if (Information.IsNothing(PTIJson.OS_Dividend) == false && Conversion.Val(PTIJson.OS_Dividend.AmountOfInc) != 0.0)
                    {
                        if (iRow >= checked(sprPTI_Sheet1.RowCount - 1))
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[(int)iRow, 0].Value = PAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 1].Text = BIZ;
                        sprPTI_Sheet1.Cells[(int)iRow, 2].Text = BusOrPAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 3].Text = "Dividend";
                        sprPTI_Sheet1.Cells[(int)iRow, 5].Text = Conversions.ToString(PTIJson.OS_Dividend.AmountOfInc);
                        sprPTI_Sheet1.Cells[(int)iRow, 7].Text = Conversions.ToString(PTIJson.OS_Dividend.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[(int)iRow, 8].Text = Conversions.ToString(PTIJson.OS_Dividend.TDSAmount);
                        iRow = checked((short)(iRow + 1));
                    }
                    if (Information.IsNothing(PTIJson.OS_Others) == false && Conversion.Val(PTIJson.OS_Others.AmountOfInc) != 0.0)
                    {
                        if (iRow >= checked(sprPTI_Sheet1.RowCount - 1))
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[(int)iRow, 0].Value = PAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 1].Text = BIZ;
                        sprPTI_Sheet1.Cells[(int)iRow, 2].Text = BusOrPAN;
                        sprPTI_Sheet1.Cells[(int)iRow, 3].Text = "Others";
                        sprPTI_Sheet1.Cells[(int)iRow, 5].Text = Conversions.ToString(PTIJson.OS_Others.AmountOfInc);
                        sprPTI_Sheet1.Cells[(int)iRow, 7].Text = Conversions.ToString(PTIJson.OS_Others.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[(int)iRow, 8].Text = Conversions.ToString(PTIJson.OS_Others.TDSAmount);
                        iRow = checked((short)(iRow + 1));
                    }
                }
            }
            // The PTI grid's Change handler is called with null sender and null arguments after
            // the section. This happens even when SchedulePTI was null and no rows were written,
            // so the handler's own processing always runs at this point.
            sprPTI_Change(null, null);
            i = 0;
            if (Information.IsNothing(ITR3.ScheduleIF) == false)
            {
                // The partner grid starts at row 0 and grows only through the count-based check
                // below; there is no separate check on the current row in this loop.
                iRow = 0;
                if (Information.IsNothing(ITR3.ScheduleIF.PartnerFirmDetails) == false)
                {
                    foreach (ITRJSon.PartnerFirmDetailsJson schIFSahreJson in ITR3.ScheduleIF.PartnerFirmDetails)
                    {
                        // The same count-based growth as in the other grids is used: at most one
                        // row per iteration, added while the number of firms is at least RowCount
                        // - 1.
                        if (ITR3.ScheduleIF.PartnerFirmDetails.Count >= checked(sprSchIFPartenerDetail_Sheet1.RowCount - 1))
                            sprSchIFPartenerDetail_Sheet1.RowCount += 1;
                        sprSchIFPartenerDetail_Sheet1.Cells[(int)iRow, 0].Text = schIFSahreJson.FirmName;
                        sprSchIFPartenerDetail_Sheet1.Cells[(int)iRow, 1].Text = schIFSahreJson.FirmPAN;
                        sprSchIFPartenerDetail_Sheet1.Cells[(int)iRow, 2].Text = schIFSahreJson.IsLiableToAudit;
                        sprSchIFPartenerDetail_Sheet1.Cells[(int)iRow, 3].Text = schIFSahreJson.Sec92EFirmFlag;
                        // The profit share is stored as a fraction, the same way as the SI rate: a
                        // ProfitSharePercent of "50" becomes 0.5, and a value that cannot be
                        // parsed becomes 0.
                        sprSchIFPartenerDetail_Sheet1.Cells[(int)iRow, 4].Text = Conversions.ToString(Conversion.Val(schIFSahreJson.ProfitSharePercent) / 100);
                        sprSchIFPartenerDetail_Sheet1.Cells[(int)iRow, 5].Text = Conversions.ToString(schIFSahreJson.ProfitShareAmt);
                        sprSchIFPartenerDetail_Sheet1.Cells[(int)iRow, 6].Text = Conversions.ToString(schIFSahreJson.FirmCapBalOn31Mar);
                        iRow = checked((short)(iRow + 1));
                    }
                }
                // Both totals come straight from the ScheduleIF object and are set whenever
                // ScheduleIF exists, even when PartnerFirmDetails is null and no rows were
                // written.
                txtTotalAmtOfShare.Text = Conversions.ToString(ITR3.ScheduleIF.TotalProfitShareAmt);
                txtCapitalBalance.Text = Conversions.ToString(ITR3.ScheduleIF.TotalFirmCapBalOn31Mar);
            }
        }
    }
}
