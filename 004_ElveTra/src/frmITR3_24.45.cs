/*
 * Copies several schedules of an already parsed ITR3 JSON object into the form's Spread grids and
 * text boxes, in a fixed order: SPI, SI, EI, PTI, then IF. Each schedule is skipped when its
 * object is null. Each grid is filled from row 0 with a shared short counter that is reset before
 * each new grid, so imported rows overwrite whatever those rows held, and rows past the imported
 * ones are not cleared. Rows are added on demand by raising RowCount before a write would fall
 * past the end. After the SI and PTI grids are filled, their Change handlers are called directly
 * so the form's own logic for those grids runs on the imported values.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Drawing;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using static BriteRex.API21.ITR3_24MainJson.ITRJSon;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the form from ITR3 without changing it; the ref parameter is only read, never
        /// reassigned. Some nested lists are walked without their own null check, so a missing one
        /// throws part way through and leaves the grids that were already written filled.
        /// </summary>
        private void ImportScheduleSI_SPI(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Row index shared by every grid below. It is a short, so each cell write casts it
            // back to int, and it is set back to 0 before each new grid.
            short cnt = 0;

            if ((ITR3.ScheduleSPI is object))
            {
                if ((ITR3.ScheduleSPI.SpecifiedPerson is object))
                {
                    foreach (BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleSPIJSon.SpecifiedPersonJson obj3 in ITR3.ScheduleSPI.SpecifiedPerson)
                    {
                        // This growth test looks at the list size, not the row being written, so
                        // while the count is at least RowCount - 1 a row is added on every pass.
                        // With 3 persons and a 2-row sheet the passes see 3 >= 1, 3 >= 2 and 3 >=
                        // 3, and this check alone takes the sheet to 5 rows, leaving spare rows
                        // after the data.
                        if (ITR3.ScheduleSPI.SpecifiedPerson.Count >= (sprMinorIncome_Sheet1.RowCount - 1))
                        {
                            sprMinorIncome_Sheet1.RowCount += 1;
                        }

                        // The second guard compares the row about to be written with
                        // NonEmptyRowCount, FarPoint's count of rows holding data. On an empty
                        // sheet that count is 0, so the first pass also adds a row because 0 >=
                        // -1.
                        if (cnt >= (sprMinorIncome_Sheet1.NonEmptyRowCount - 1))
                        {
                            sprMinorIncome_Sheet1.RowCount += 1;
                        }

                        sprMinorIncome_Sheet1.Cells[(int)cnt, 0].Text = obj3.SpecifiedPersonName;
                        sprMinorIncome_Sheet1.Cells[(int)cnt, 1].Text = obj3.PANofSpecPerson;
                        sprMinorIncome_Sheet1.Cells[(int)cnt, 2].Text = obj3.AaadhaarOfSpecPerson;
                        sprMinorIncome_Sheet1.Cells[(int)cnt, 3].Text = obj3.ReltnShip;
                        sprMinorIncome_Sheet1.Cells[(int)cnt, 4].Text = Conversions.ToString(obj3.AmtIncluded);
                        // Head of income goes in through Value rather than Text, so the column's
                        // cell type receives the raw value; the other columns are set as text.
                        sprMinorIncome_Sheet1.Cells[(int)cnt, 5].Value = obj3.HeadIncIncluded;
                        // cnt grows by one per person, so person n of the list lands on row n - 1.
                        cnt = (short)(cnt + 1);
                    }
                }
            }

            cnt = 0;
            if ((ITR3.ScheduleSI is object))
            {
                // SplCodeRateTax is enumerated without a null check of its own, so it must exist
                // whenever ScheduleSI does.
                foreach (BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleSIJson.SplCodeRateTaxJson obj4 in ITR3.ScheduleSI.SplCodeRateTax)
                {
                    // Only codes whose special-rate income parses above zero get a row, and cnt
                    // advances only for them, so the non-zero codes are packed from row 0 in JSON
                    // order. Val reads the leading number of the text and yields 0 when there is
                    // none, so blank or non-numeric amounts are skipped just like zero.
                    if (Conversion.Val(obj4.SplRateInc) > 0d)
                    {
                        // Unlike the other grids, this one grows only when cnt has reached
                        // RowCount. A sheet that starts with fewer rows than needed therefore ends
                        // with exactly one row per written code and no spare row.
                        if (cnt >= sprIncChargebleIT3_Sheet1.RowCount)
                        {
                            sprIncChargebleIT3_Sheet1.RowCount += 1;
                        }

                        sprIncChargebleIT3_Sheet1.Cells[(int)cnt, 0].Value = obj4.SecCode;
                        // The rate is stored as a fraction, so a percent of 30 becomes 0.3 in the
                        // cell.
                        sprIncChargebleIT3_Sheet1.Cells[(int)cnt, 1].Text = Conversions.ToString((Conversion.Val(obj4.SplRatePercent) / 100d));
                        sprIncChargebleIT3_Sheet1.Cells[(int)cnt, 2].Text = Conversions.ToString(obj4.SplRateInc);
                        // Column 3 first takes the taxable income as given; the block below may
                        // replace it.
                        sprIncChargebleIT3_Sheet1.Cells[(int)cnt, 3].Text = Conversions.ToString(obj4.SplTaxIncome);
                        sprIncChargebleIT3_Sheet1.Cells[(int)cnt, 4].Text = Conversions.ToString(obj4.SplRateIncTax);
                        // When the JSON gives zero taxable income for a code with positive income,
                        // column 3 is derived instead as the smaller of SIRate(tax, percent) and
                        // the income itself. For income 1000, an SIRate result of 1200 puts 1000
                        // in the cell, while a result of 800 puts 800. The second half of this
                        // test always holds here, because the outer check already required it.
                        if (Conversion.Val(obj4.SplTaxIncome) == 0d && Conversion.Val(obj4.SplRateInc) > 0d)
                        {
                            // A new calculator is created for each such row, and SIRate is
                            // evaluated twice when its result is the smaller value.
                            clsITRCalc cls = new clsITRCalc();

                            if (cls.SIRate(obj4.SplRateIncTax, obj4.SplRatePercent) > Conversion.Val(obj4.SplRateInc))
                            {
                                sprIncChargebleIT3_Sheet1.Cells[(int)cnt, 3].Text = Conversions.ToString(obj4.SplRateInc);
                            }
                            else
                            {
                                sprIncChargebleIT3_Sheet1.Cells[(int)cnt, 3].Text = Conversions.ToString(cls.SIRate(obj4.SplRateIncTax, obj4.SplRatePercent));
                            }
                        }

                        cnt = (short)(cnt + 1);
                    }
                }

                // The total comes straight from the JSON, not from summing the rows written above.
                txtSITotInc.Text = Conversions.ToString((ITR3.ScheduleSI.TotSplRateInc));
                // Runs the grid's Change handler once by hand, with a throwaway sender and an
                // event for cell (0,0) of a new SpreadView over the grid, so the form's handling
                // for this grid runs after the import. This happens only when ScheduleSI is
                // present.
                sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
            }

            // In this section the single figures go to text boxes first. Then three grids
            // (agricultural land, other exempt income, and DTAA income) are each filled from row
            // 0.
            if ((ITR3.ScheduleEI is object))
            {
                // Point No. 1c AND 1d ITR3
                txtInterestExmptIncome.Text = Conversions.ToString((ITR3.ScheduleEI.InterestInc));
                txtNetAgriIncome.Text = Conversions.ToString((ITR3.ScheduleEI.GrossAgriRecpt));
                txtExpenditureIncome.Text = Conversions.ToString((ITR3.ScheduleEI.ExpIncAgri));
                // Point 1f ITR3
                txtUnabsorbedAgriIncome.Text = Conversions.ToString((ITR3.ScheduleEI.UnabAgriLossPrev8));


                txtAgriIncRule7and8.Text = Conversions.ToString((ITR3.ScheduleEI.AgriIncRule7and8));



                txtGrossAgri.Text = Conversions.ToString((ITR3.ScheduleEI.NetAgriIncOrOthrIncRule7));
                cnt = 0;
                // ExcNetAgriIncDtls is walked without its own null check, so it must be set
                // whenever ExcNetAgriInc is.
                if ((ITR3.ScheduleEI.ExcNetAgriInc is object))
                {
                    foreach (BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleEIJSon.ExcNetAgriIncJson.ExcNetAgriIncDtlsJson obj5 in ITR3.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                    {
                        // Same growth pattern as the SPI grid. The list size check adds a row on
                        // each pass while the count is at least RowCount - 1, and the cnt check
                        // adds one more when the next row to write is the sheet's last.
                        if (ITR3.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls.Count >= (sprEIagri_Sheet1.RowCount - 1))
                        {
                            sprEIagri_Sheet1.RowCount += 1;
                        }

                        if (cnt >= (sprEIagri_Sheet1.RowCount - 1))
                        {
                            sprEIagri_Sheet1.RowCount += 1;
                        }

                        sprEIagri_Sheet1.Cells[(int)cnt, 0].Text = obj5.NameOfDistrict;
                        sprEIagri_Sheet1.Cells[(int)cnt, 1].Text = Conversions.ToString((obj5.PinCode));
                        sprEIagri_Sheet1.Cells[(int)cnt, 2].Text = Conversions.ToString((obj5.MeasurementOfLand));
                        // The owned and irrigated flags go in through Value, handing the raw
                        // values to those columns' cell types.
                        sprEIagri_Sheet1.Cells[(int)cnt, 3].Value = obj5.AgriLandOwnedFlag;
                        sprEIagri_Sheet1.Cells[(int)cnt, 4].Value = obj5.AgriLandIrrigatedFlag;
                        cnt = (short)(cnt + 1);
                    }
                }

                cnt = 0;

                // Point Number 1 j,1j(1) and 1j(2) ITR3
                if ((ITR3.ScheduleEI.OthersInc is object))
                {
                    // A non-zero dividend amount claims row 0 of the other-exempt grid before the
                    // detail rows. cnt is not reset after it, so the details start at row 1 when
                    // that row exists and at row 0 when it does not.
                    if (ITR3.ScheduleEI.OthersInc.OthDividendAmt != 0L)
                    {
                        if (cnt >= (sprOtherExemptDetails_Sheet1.RowCount - 1))
                        {
                            sprOtherExemptDetails_Sheet1.RowCount += 1;
                        }

                        sprOtherExemptDetails_Sheet1.Cells[(int)cnt, 0].Value = ITR3.ScheduleEI.OthersInc.NatureofDescDivName;
                        // The dividend row fills only columns 0 and 1. Column 2, which the detail
                        // rows use for the nature of income, keeps whatever it held.
                        sprOtherExemptDetails_Sheet1.Cells[(int)cnt, 1].Text = Conversions.ToString((ITR3.ScheduleEI.OthersInc.OthDividendAmt));
                        cnt = (short)(cnt + 1);
                    }

                    if ((ITR3.ScheduleEI.OthersInc.OthersIncDtls is object))
                    {
                        foreach (BriteRex.API21.ITR3_24MainJson.ITRJSon.OthersIncDtlsExemptJson.OthersIncDtlsEIJson obj in ITR3.ScheduleEI.OthersInc.OthersIncDtls)
                        {
                            // Growth again follows both the list size and the write position, as
                            // in the agricultural grid, so rows written after the dividend row
                            // stay in range.
                            if (ITR3.ScheduleEI.OthersInc.OthersIncDtls.Count >= (sprOtherExemptDetails_Sheet1.RowCount - 1))
                            {
                                sprOtherExemptDetails_Sheet1.RowCount += 1;
                            }

                            if (cnt >= (sprOtherExemptDetails_Sheet1.RowCount - 1))
                            {
                                sprOtherExemptDetails_Sheet1.RowCount += 1;
                            }

                            sprOtherExemptDetails_Sheet1.Cells[(int)cnt, 0].Value = obj.NatureDesc;
                            sprOtherExemptDetails_Sheet1.Cells[(int)cnt, 1].Text = Conversions.ToString((obj.OthAmount));
                            sprOtherExemptDetails_Sheet1.Cells[(int)cnt, 2].Text = obj.OthNatOfInc;
                            cnt = (short)(cnt + 1);
                        }
                    }
                }

                // Others is written to the text box only when present, so an absent value leaves
                // the box's previous text in place.
                if ((ITR3.ScheduleEI.Others is object))
                {
                    txtOtherExemptIncome.Text = Conversions.ToString((ITR3.ScheduleEI.Others));
                }


                // Point Number 1 l ,1l(1) and 1l(2) ITR3
                cnt = 0;
                // Both the container and its detail list are checked here, so a missing block at
                // either level leaves this grid untouched.
                if ((ITR3.ScheduleEI.IncNotChrgblAsPerDTAA is object) && (ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls is object))
                {
                    foreach (BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleEIJSon.IncNotChrgblAsPerDTAAJson.IncNotChrgblAsPerDTAADtlsJson obj2 in ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                    {
                        if (ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls.Count >= (sprEmtDTAA_Sheet1.RowCount - 1))
                        {
                            sprEmtDTAA_Sheet1.RowCount += 1;
                        }

                        if (cnt >= (sprEmtDTAA_Sheet1.RowCount - 1))
                        {
                            sprEmtDTAA_Sheet1.RowCount += 1;
                        }

                        // In this grid the amount leads in column 0, and the name and code fields
                        // follow.
                        sprEmtDTAA_Sheet1.Cells[(int)cnt, 0].Text = Conversions.ToString((obj2.AmountOfIncome));
                        sprEmtDTAA_Sheet1.Cells[(int)cnt, 1].Text = obj2.NatureOfIncome;

                        sprEmtDTAA_Sheet1.Cells[(int)cnt, 2].Text = obj2.CountryName;
                        sprEmtDTAA_Sheet1.Cells[(int)cnt, 3].Text = obj2.CountryCodeExcludingIndia;
                        sprEmtDTAA_Sheet1.Cells[(int)cnt, 4].Text = obj2.ArticleOfDTAA;
                        // Head of income and the TRC flag are set through Value; the other columns
                        // are set as text.
                        sprEmtDTAA_Sheet1.Cells[(int)cnt, 5].Value = obj2.HeadOfIncome;
                        sprEmtDTAA_Sheet1.Cells[(int)cnt, 6].Value = obj2.TRCFlag;
                        cnt = (short)(cnt + 1);
                    }
                }

                // These two totals are set whenever ScheduleEI exists, whichever of its lists were
                // present.
                txtExemptPass.Text = Conversions.ToString((ITR3.ScheduleEI.PassThrIncNotChrgblTax));
                txtISchEITotal.Text = Conversions.ToString((ITR3.ScheduleEI.TotalExemptInc));
            }



            cnt = 0;
            // Each pass-through entry can expand into several grid rows, one per category whose
            // amount is non-zero, in a fixed order: house property, STCG 111A, STCG others, LTCG
            // 112A, LTCG others, 23FBB, section B, section C, dividend, others. SchedulePTIDtls is
            // enumerated without a null check, so it must be set whenever SchedulePTI is.
            if ((ITR3.SchedulePTI is object))
            {
                foreach (BriteRex.API21.ITR3_24MainJson.ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson obj in ITR3.SchedulePTI.SchedulePTIDtls)
                {
                    // Two growth checks run before any category is written, one when cnt has
                    // reached RowCount and one when it has reached the last row. Together they
                    // keep at least one row free at the write position.
                    if (cnt >= sprPTI_Sheet1.RowCount)
                    {
                        sprPTI_Sheet1.RowCount += 1;
                    }

                    // The investment flag, business name and PAN are captured once per entry and
                    // repeated in columns 0 to 2 of every row that entry produces.
                    var InvstmntCvrdUs115UA115UB = (obj.InvstmntCvrdUs115UA115UB);
                    var BusinessName = (obj.BusinessName);
                    var BusinessPAN = (obj.BusinessPAN);
                    if (cnt >= (sprPTI_Sheet1.RowCount - 1))
                    {
                        sprPTI_Sheet1.RowCount += 1;
                    }

                    // A category row is written only when its block exists and its amount parses
                    // as non-zero, so negative amounts produce rows while zero or blank ones do
                    // not. For example, an entry with 50000 from house property and 2000 of
                    // dividend yields two rows, labelled House Property and Dividend, that carry
                    // the same business name and PAN.
                    if ((obj.IncFromHP is object) && Conversion.Val(obj.IncFromHP.AmountOfInc) != 0d)
                    {
                        sprPTI_Sheet1.Cells[(int)cnt, 0].Value = InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[(int)cnt, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[(int)cnt, 2].Text = BusinessPAN;
                        // Column 3 holds a fixed category label. Column 4 stays empty except on
                        // the section B and C rows, which put their section code there.
                        sprPTI_Sheet1.Cells[(int)cnt, 3].Text = "House Property";
                        sprPTI_Sheet1.Cells[(int)cnt, 5].Text = Conversions.ToString((obj.IncFromHP.AmountOfInc));
                        sprPTI_Sheet1.Cells[(int)cnt, 6].Text = Conversions.ToString((obj.IncFromHP.CurrYrLossShareByInvstFund));
                        sprPTI_Sheet1.Cells[(int)cnt, 7].Text = Conversions.ToString((obj.IncFromHP.NetIncomeLoss));
                        sprPTI_Sheet1.Cells[(int)cnt, 8].Text = Conversions.ToString((obj.IncFromHP.TDSAmount));
                        cnt = (short)(cnt + 1);
                    }

                    // CapitalGainsPTI is dereferenced without a null check, so every entry must
                    // carry it even when it has no capital gains.
                    if ((obj.CapitalGainsPTI.STCG_Sec111A is object) && Conversion.Val(obj.CapitalGainsPTI.STCG_Sec111A.AmountOfInc) != 0d)
                    {
                        if (cnt >= (sprPTI_Sheet1.RowCount - 1))
                        {
                            sprPTI_Sheet1.RowCount += 1;
                        }

                        sprPTI_Sheet1.Cells[(int)cnt, 0].Value = InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[(int)cnt, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[(int)cnt, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[(int)cnt, 3].Text = "STCG_Sec111A";
                        sprPTI_Sheet1.Cells[(int)cnt, 5].Text = Conversions.ToString((obj.CapitalGainsPTI.STCG_Sec111A.AmountOfInc));
                        sprPTI_Sheet1.Cells[(int)cnt, 6].Text = Conversions.ToString((obj.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund));
                        sprPTI_Sheet1.Cells[(int)cnt, 7].Text = Conversions.ToString((obj.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss));
                        sprPTI_Sheet1.Cells[(int)cnt, 8].Text = Conversions.ToString((obj.CapitalGainsPTI.STCG_Sec111A.TDSAmount));
                        cnt = (short)(cnt + 1);
                    }

                    if ((obj.CapitalGainsPTI.STCG_Others is object))
                    {
                        // For the STCG_Others and LTCG_Others blocks the growth check sits outside
                        // the amount test. A block that is present with a zero amount can
                        // therefore still add a row that is never written.
                        if (cnt >= (sprPTI_Sheet1.RowCount - 1))
                        {
                            sprPTI_Sheet1.RowCount += 1;
                        }

                        if (Conversion.Val(obj.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0d)
                        {
                            sprPTI_Sheet1.Cells[(int)cnt, 0].Value = InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[(int)cnt, 1].Text = BusinessName;
                            sprPTI_Sheet1.Cells[(int)cnt, 2].Text = BusinessPAN;
                            sprPTI_Sheet1.Cells[(int)cnt, 3].Text = "STCG_Others";
                            sprPTI_Sheet1.Cells[(int)cnt, 5].Text = Conversions.ToString((obj.CapitalGainsPTI.STCG_Others.AmountOfInc));
                            sprPTI_Sheet1.Cells[(int)cnt, 6].Text = Conversions.ToString((obj.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund));
                            sprPTI_Sheet1.Cells[(int)cnt, 7].Text = Conversions.ToString((obj.CapitalGainsPTI.STCG_Others.NetIncomeLoss));
                            sprPTI_Sheet1.Cells[(int)cnt, 8].Text = Conversions.ToString((obj.CapitalGainsPTI.STCG_Others.TDSAmount));
                            cnt = (short)(cnt + 1);
                        }
                    }

                    if ((obj.CapitalGainsPTI.LTCG_Sec112A is object) && Conversion.Val(obj.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0d)
                    {
                        if (cnt >= (sprPTI_Sheet1.RowCount - 1))
                        {
                            sprPTI_Sheet1.RowCount += 1;
                        }

                        sprPTI_Sheet1.Cells[(int)cnt, 0].Value = InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[(int)cnt, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[(int)cnt, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[(int)cnt, 3].Text = "LTCG_Sec112A";
                        sprPTI_Sheet1.Cells[(int)cnt, 5].Text = Conversions.ToString((obj.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc));
                        sprPTI_Sheet1.Cells[(int)cnt, 6].Text = Conversions.ToString((obj.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund));
                        sprPTI_Sheet1.Cells[(int)cnt, 7].Text = Conversions.ToString((obj.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss));
                        sprPTI_Sheet1.Cells[(int)cnt, 8].Text = Conversions.ToString((obj.CapitalGainsPTI.LTCG_Sec112A.TDSAmount));
                        cnt = (short)(cnt + 1);
                    }

                    if ((obj.CapitalGainsPTI.LTCG_Others is object))
                    {
                        if (cnt >= (sprPTI_Sheet1.RowCount - 1))
                        {
                            sprPTI_Sheet1.RowCount += 1;
                        }

                        if (Conversion.Val(obj.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0d)
                        {
                            sprPTI_Sheet1.Cells[(int)cnt, 0].Value = InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[(int)cnt, 1].Text = BusinessName;
                            sprPTI_Sheet1.Cells[(int)cnt, 2].Text = BusinessPAN;
                            sprPTI_Sheet1.Cells[(int)cnt, 3].Text = "LTCG_Others";
                            sprPTI_Sheet1.Cells[(int)cnt, 5].Text = Conversions.ToString((obj.CapitalGainsPTI.LTCG_Others.AmountOfInc));
                            sprPTI_Sheet1.Cells[(int)cnt, 6].Text = Conversions.ToString((obj.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund));
                            sprPTI_Sheet1.Cells[(int)cnt, 7].Text = Conversions.ToString((obj.CapitalGainsPTI.LTCG_Others.NetIncomeLoss));
                            sprPTI_Sheet1.Cells[(int)cnt, 8].Text = Conversions.ToString((obj.CapitalGainsPTI.LTCG_Others.TDSAmount));
                            cnt = (short)(cnt + 1);
                        }
                    }

                    // IncClmdPTI is also read without a null check, so each entry must carry it.
                    // Sec23FBB rows leave column 6 empty, as do the dividend and others rows
                    // below.
                    if ((obj.IncClmdPTI.Sec23FBB is object) && Conversion.Val(obj.IncClmdPTI.Sec23FBB.AmountOfInc) != 0d)
                    {
                        if (cnt >= (sprPTI_Sheet1.RowCount - 1))
                        {
                            sprPTI_Sheet1.RowCount += 1;
                        }

                        sprPTI_Sheet1.Cells[(int)cnt, 0].Value = InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[(int)cnt, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[(int)cnt, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[(int)cnt, 3].Text = "Sec23FBB";
                        sprPTI_Sheet1.Cells[(int)cnt, 5].Text = Conversions.ToString((obj.IncClmdPTI.Sec23FBB.AmountOfInc));
                        sprPTI_Sheet1.Cells[(int)cnt, 7].Text = Conversions.ToString((obj.IncClmdPTI.Sec23FBB.NetIncomeLoss));
                        sprPTI_Sheet1.Cells[(int)cnt, 8].Text = Conversions.ToString((obj.IncClmdPTI.Sec23FBB.TDSAmount));
                        cnt = (short)(cnt + 1);
                    }


                    // When SecBIncExmptDtl is present, its nested SecBCIncExmptDtl is read
                    // directly, so it must be set too; the section C block below follows the same
                    // rule.
                    if ((obj.IncClmdPTI.SecBIncExmptDtl is object) && Conversion.Val(obj.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0d)
                    {
                        if (cnt >= (sprPTI_Sheet1.RowCount - 1))
                        {
                            sprPTI_Sheet1.RowCount += 1;
                        }

                        sprPTI_Sheet1.Cells[(int)cnt, 0].Value = InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[(int)cnt, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[(int)cnt, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[(int)cnt, 3].Text = "SectionBIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[(int)cnt, 4].Text = obj.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[(int)cnt, 5].Text = Conversions.ToString((obj.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc));
                        sprPTI_Sheet1.Cells[(int)cnt, 6].Text = Conversions.ToString((obj.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.CurrYrLossShareByInvstFund));
                        sprPTI_Sheet1.Cells[(int)cnt, 7].Text = Conversions.ToString((obj.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss));
                        sprPTI_Sheet1.Cells[(int)cnt, 8].Text = Conversions.ToString((obj.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount));
                        cnt = (short)(cnt + 1);
                    }

                    if ((obj.IncClmdPTI.SecCIncExmptDtl is object) && Conversion.Val(obj.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0d)
                    {
                        if (cnt >= (sprPTI_Sheet1.RowCount - 1))
                        {
                            sprPTI_Sheet1.RowCount += 1;
                        }

                        sprPTI_Sheet1.Cells[(int)cnt, 0].Value = InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[(int)cnt, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[(int)cnt, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[(int)cnt, 3].Text = "SectionCIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[(int)cnt, 4].Text = obj.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[(int)cnt, 5].Text = Conversions.ToString((obj.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc));
                        sprPTI_Sheet1.Cells[(int)cnt, 6].Text = Conversions.ToString((obj.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.CurrYrLossShareByInvstFund));
                        sprPTI_Sheet1.Cells[(int)cnt, 7].Text = Conversions.ToString((obj.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss));
                        sprPTI_Sheet1.Cells[(int)cnt, 8].Text = Conversions.ToString((obj.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount));
                        cnt = (short)(cnt + 1);
                    }

                    if ((obj.OS_Dividend is object) && Conversion.Val(obj.OS_Dividend.AmountOfInc) != 0d)
                    {
                        if (cnt >= (sprPTI_Sheet1.RowCount - 1))
                        {
                            sprPTI_Sheet1.RowCount += 1;
                        }

                        sprPTI_Sheet1.Cells[(int)cnt, 0].Value = InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[(int)cnt, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[(int)cnt, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[(int)cnt, 3].Text = "Dividend";
                        sprPTI_Sheet1.Cells[(int)cnt, 5].Text = Conversions.ToString((obj.OS_Dividend.AmountOfInc));
                        sprPTI_Sheet1.Cells[(int)cnt, 7].Text = Conversions.ToString((obj.OS_Dividend.NetIncomeLoss));
                        sprPTI_Sheet1.Cells[(int)cnt, 8].Text = Conversions.ToString((obj.OS_Dividend.TDSAmount));
                        cnt = (short)(cnt + 1);
                    }

                    if ((obj.OS_Others is object) && Conversion.Val(obj.OS_Others.AmountOfInc) != 0d)
                    {
                        if (cnt >= (sprPTI_Sheet1.RowCount - 1))
                        {
                            sprPTI_Sheet1.RowCount += 1;
                        }

                        sprPTI_Sheet1.Cells[(int)cnt, 0].Value = InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[(int)cnt, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[(int)cnt, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[(int)cnt, 3].Text = "Others";
                        sprPTI_Sheet1.Cells[(int)cnt, 5].Text = Conversions.ToString((obj.OS_Others.AmountOfInc));
                        sprPTI_Sheet1.Cells[(int)cnt, 7].Text = Conversions.ToString((obj.OS_Others.NetIncomeLoss));
                        sprPTI_Sheet1.Cells[(int)cnt, 8].Text = Conversions.ToString((obj.OS_Others.TDSAmount));
                        cnt = (short)(cnt + 1);
                    }
                }
            }

            // Called even when SchedulePTI is absent, and with a null sender and null event args,
            // so the handler runs after every import and must accept nulls.
            sprPTI_Change(null, null);

            i = 0;
            // Rows come from PartnerFirmDetails, and then the two totals are copied from the JSON.
            if ((ITR3.ScheduleIF is object))
            {
                cnt = 0;
                if ((ITR3.ScheduleIF.PartnerFirmDetails is object))
                {
                    foreach (BriteRex.API21.ITR3_24MainJson.ITRJSon.PartnerFirmDetailsJson obj in ITR3.ScheduleIF.PartnerFirmDetails)
                    {
                        // This grid has only the list size check and no check on cnt, so a row is
                        // added on each pass while the count is at least RowCount - 1. With 2
                        // firms and a 1-row sheet the passes see 2 >= 0 and then 2 >= 1, giving 3
                        // rows, so the writes to rows 0 and 1 stay in range.
                        if (ITR3.ScheduleIF.PartnerFirmDetails.Count >= (sprSchIFPartenerDetail_Sheet1.RowCount - 1))
                        {
                            sprSchIFPartenerDetail_Sheet1.RowCount += 1;
                        }

                        sprSchIFPartenerDetail_Sheet1.Cells[(int)cnt, 0].Text = obj.FirmName;
                        sprSchIFPartenerDetail_Sheet1.Cells[(int)cnt, 1].Text = obj.FirmPAN;
                        sprSchIFPartenerDetail_Sheet1.Cells[(int)cnt, 2].Text = obj.IsLiableToAudit;
                        sprSchIFPartenerDetail_Sheet1.Cells[(int)cnt, 3].Text = obj.Sec92EFirmFlag;
                        // The profit share percent is stored as a fraction, so 25 becomes 0.25.
                        sprSchIFPartenerDetail_Sheet1.Cells[(int)cnt, 4].Text = Conversions.ToString((Conversion.Val(obj.ProfitSharePercent) / 100d));
                        sprSchIFPartenerDetail_Sheet1.Cells[(int)cnt, 5].Text = Conversions.ToString((obj.ProfitShareAmt));
                        sprSchIFPartenerDetail_Sheet1.Cells[(int)cnt, 6].Text = Conversions.ToString((obj.FirmCapBalOn31Mar));
                        cnt = (short)(cnt + 1);
                    }
                }

                // The totals are taken from the JSON as given, and are written even when
                // PartnerFirmDetails is absent.
                txtTotalAmtOfShare.Text = Conversions.ToString((ITR3.ScheduleIF.TotalProfitShareAmt));
                txtCapitalBalance.Text = Conversions.ToString((ITR3.ScheduleIF.TotalFirmCapBalOn31Mar));
            }
        }
    }
}
