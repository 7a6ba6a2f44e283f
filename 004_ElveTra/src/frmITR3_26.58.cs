/*
 * Copies the special-rate, specified-person, exempt-income, pass-through and partner-firm parts of
 * a deserialized ITR-3 JSON return into the form's spreadsheet grids and text boxes. One method
 * walks the schedules in a fixed order: specified persons, special-rate income, exempt income,
 * pass-through income, then firm interests. Each section is skipped when its schedule object is
 * null. Grid rows are written through a running row counter that is reset before each grid, and
 * sheets grow one row at a time as the counter nears their current row count. Totals are copied
 * from the JSON, not summed from the rows. The change handlers of the special-rate and
 * pass-through grids are called directly once their rows are filled, so their logic runs over the
 * imported data.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using System.Linq;

namespace ElveTra
{
    public partial class frmITR3_26
    {
        #region ----ITR Generation from JSON And External or database--

        /// <summary>
        /// Takes the return by ref but only reads from it; every value goes to a control on this
        /// form, and a schedule that is absent leaves its controls as they were.
        /// </summary>
        private void ImportScheduleSI_SPI(ref ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // The next grid row to write, shared by the SPI, SI, PTI and IF grids and reset to
            // zero before each; being a short, it keeps row indexes below 32768.
            short i = 0;
            // These are set only inside the pass-through loop, where they carry the current
            // entry's business identity onto every row that entry produces.
            string PAN;
            string BusinesssName;
            // Both the schedule and its SpecifiedPerson list must be present; otherwise the
            // minor-income grid is not touched.
            if ((!Information.IsNothing(ITR3.ScheduleSPI)) && ((!Information.IsNothing(ITR3.ScheduleSPI.SpecifiedPerson))))
            {
                // The empty finally adds no handling, so an exception on any row propagates to the
                // caller with the earlier rows already written.
                try
                {
                    foreach (ITR3_26MainJson.ITRJSon.ScheduleSPIJSon.SpecifiedPersonJson objDtl in ITR3.ScheduleSPI.SpecifiedPerson)
                    {
                        // Two growth checks run per person. This one adds a row while the sheet
                        // has no more than Count + 1 rows; with 3 persons and a 2-row sheet, the
                        // first pass sees 3 >= 1 and grows it to 3 rows.
                        if (ITR3.ScheduleSPI.SpecifiedPerson.Count >= ((this.sprMinorIncome_Sheet1.RowCount - 1)))
                        {
                            this.sprMinorIncome_Sheet1.RowCount += 1;
                        }
                        // The second check depends on the row being written and on
                        // NonEmptyRowCount rather than on the list size, so it can add a row when
                        // the first check did not.
                        if (i >= ((this.sprMinorIncome_Sheet1.NonEmptyRowCount - 1)))
                        {
                            this.sprMinorIncome_Sheet1.RowCount += 1;
                        }
                        this.sprMinorIncome_Sheet1.Cells[i, 0].Text = objDtl.SpecifiedPersonName;
                        this.sprMinorIncome_Sheet1.Cells[i, 1].Text = objDtl.PANofSpecPerson;
                        this.sprMinorIncome_Sheet1.Cells[i, 2].Text = objDtl.AaadhaarOfSpecPerson;
                        this.sprMinorIncome_Sheet1.Cells[i, 3].Text = objDtl.ReltnShip;
                        this.sprMinorIncome_Sheet1.Cells[i, 4].Text = Conversions.ToString(objDtl.AmtIncluded);
                        // The amount above goes in as text, while the head of income is set
                        // through Value, so the cell receives the object itself rather than its
                        // string form.
                        this.sprMinorIncome_Sheet1.Cells[i, 5].Value = objDtl.HeadIncIncluded;
                        i = (short)(i + 1);
                    }
                }
                finally
                {}
            }
            // Reset so the special-rate rows start at row 0 of their own grid.
            i = 0;
            // Only ScheduleSI is null-checked; its SplCodeRateTax list is iterated directly, so it
            // must be non-null whenever the schedule is present.
            if ((!Information.IsNothing(ITR3.ScheduleSI)))
            {
                try
                {
                    foreach (ITR3_26MainJson.ITRJSon.ScheduleSIJson.SplCodeRateTaxJson objDtl in ITR3.ScheduleSI.SplCodeRateTax)
                    {
                        // Conversion.Val reads the leading number of the value, so entries whose
                        // income is zero, negative or non-numeric are skipped and use no row. Here
                        // the sheet grows by exactly one row each time i reaches RowCount.
                        if ((Conversion.Val(objDtl.SplRateInc) > 0d))
                        {
                            if (i >= this.sprIncChargebleIT3_Sheet1.RowCount)
                            {
                                this.sprIncChargebleIT3_Sheet1.RowCount += 1;
                            }
                            sprIncChargebleIT3_Sheet1.Cells[i, 0].Value = objDtl.SecCode;
                            // The rate is stored as a fraction, so a rate of 30 is written as 0.3.
                            sprIncChargebleIT3_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(objDtl.SplRatePercent) / 100.0);
                            sprIncChargebleIT3_Sheet1.Cells[i, 2].Text = Conversions.ToString(objDtl.SplRateInc);
                            sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(objDtl.SplTaxIncome);
                            sprIncChargebleIT3_Sheet1.Cells[i, 4].Text = Conversions.ToString(objDtl.SplRateIncTax);

                            // When no taxable income was given for a positive special-rate income,
                            // column 3 is rebuilt from the tax and the rate. The right-hand test
                            // repeats the outer condition and is always true here; & evaluates
                            // both sides, neither of which has side effects.
                            if ((Conversion.Val(objDtl.SplTaxIncome) == 0d) & (Conversion.Val(objDtl.SplRateInc) > 0d))
                            {
                                // A new calculator is created for each such row; SIRate receives
                                // the special-rate tax and the rate percentage.
                                clsITRCalc obj = new clsITRCalc();
                                // Column 3 ends up with the smaller of SIRate's result and the
                                // income. If SIRate gives 1500 for an income of 1000, 1000 is
                                // written; if it gives 400, 400 is written. A tie goes to the else
                                // branch, which writes the same value.
                                if ((obj.SIRate(objDtl.SplRateIncTax, objDtl.SplRatePercent) > Conversion.Val(objDtl.SplRateInc)))
                                {
                                    sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(objDtl.SplRateInc);
                                }
                                else { sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(obj.SIRate(objDtl.SplRateIncTax, objDtl.SplRatePercent)); }
                            }
                            i = (short)(i + 1);
                        }
                    }
                }
                finally
                {}
                // The total is copied from the JSON as given. Afterwards, the grid's change
                // handler is invoked directly with a fresh sender object and a change at cell (0,
                // 0), so its logic runs once over the imported rows.
                this.txtSITotInc.Text = Conversions.ToString(ITR3.ScheduleSI.TotSplRateInc);
                //Net Taxable Income
                this.sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(this.sprIncChargebleIT3), 0, 0));
            }
            #region ScheduleEI ---
            // Indexes the three EI grids and is reset before each; it is an int but is advanced
            // through a short cast, so the same row limit as i applies.
            int j = 0;
            // Every EI field is under this check; with no ScheduleEI, none of the EI boxes or
            // grids, totals included, change.
            if ((!Information.IsNothing(ITR3.ScheduleEI)))
            {              
                // Scalar EI amounts are written straight into text boxes as strings, with no
                // parsing or recalculation here.
                this.txtInterestExmptIncome.Text = Conversions.ToString(ITR3.ScheduleEI.InterestInc);
                this.txtNetAgriIncome.Text = Conversions.ToString(ITR3.ScheduleEI.GrossAgriRecpt);
                this.txtExpenditureIncome.Text = Conversions.ToString(ITR3.ScheduleEI.ExpIncAgri);
                this.txtUnabsorbedAgriIncome.Text = Conversions.ToString(ITR3.ScheduleEI.UnabAgriLossPrev8);
                this.txtAgriIncRule7and8.Text = Conversions.ToString(ITR3.ScheduleEI.AgriIncRule7and8);
                this.txtGrossAgri.Text = Conversions.ToString(ITR3.ScheduleEI.NetAgriIncOrOthrIncRule7);

                j = 0;
                // ExcNetAgriInc is checked, but its ExcNetAgriIncDtls list is iterated directly,
                // so the list must exist when the parent does.
                if ((!Information.IsNothing(ITR3.ScheduleEI.ExcNetAgriInc)))
                {
                    try
                    {
                        foreach (ITR3_26MainJson.ITRJSon.ScheduleEIJSon.ExcNetAgriIncJson.ExcNetAgriIncDtlsJson objDtl in ITR3.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                        {
                            // Same two-check growth as the minor-income grid, but both checks use
                            // RowCount. For a 1-row sheet with 2 details: j=0 sees 2 >= 0 and
                            // grows to 2 rows, while 0 >= 1 fails; j=1 sees 2 >= 1 and grows to 3,
                            // while 1 >= 2 fails. The details land in rows 0 and 1, with one spare
                            // row after them.
                            if (ITR3.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls.Count >= ((this.sprEIagri_Sheet1.RowCount - 1)))
                            {
                                this.sprEIagri_Sheet1.RowCount += 1;
                            }
                            if (j >= ((this.sprEIagri_Sheet1.RowCount - 1)))
                            {
                                this.sprEIagri_Sheet1.RowCount += 1;
                            }
                            sprEIagri_Sheet1.Cells[j, 0].Text = objDtl.NameOfDistrict;
                            sprEIagri_Sheet1.Cells[j, 1].Text = Conversions.ToString(objDtl.PinCode);
                            sprEIagri_Sheet1.Cells[j, 2].Text = Conversions.ToString(objDtl.MeasurementOfLand);
                            // The two land flags go through Value, so each cell gets the JSON
                            // value itself rather than its text.
                            sprEIagri_Sheet1.Cells[j, 3].Value = objDtl.AgriLandOwnedFlag;
                            sprEIagri_Sheet1.Cells[j, 4].Value = objDtl.AgriLandIrrigatedFlag;
                            j = (short)(j + 1);
                        }
                    }
                    finally
                    {
                    }
                }

                //OtherInc
                j = 0;
                // Both OthersInc and its detail list are null-checked, so a missing section leaves
                // this grid as it was.
                if ((!Information.IsNothing(ITR3.ScheduleEI.OthersInc)) && (!Information.IsNothing(ITR3.ScheduleEI.OthersInc.OthersIncDtls)))
                {
                    try
                    {
                        foreach (ITR3_26MainJson.ITRJSon.OthersIncDtlsExemptJson.OthersIncDtlsEIJson objDtl in ITR3.ScheduleEI.OthersInc.OthersIncDtls)
                        {
                            if (ITR3.ScheduleEI.OthersInc.OthersIncDtls.Count >= ((this.sprOtherExemptDetails_Sheet1.RowCount - 1)))
                            {
                                this.sprOtherExemptDetails_Sheet1.RowCount += 1;
                            }
                            if (j >= ((this.sprOtherExemptDetails_Sheet1.RowCount - 1)))
                            {
                                this.sprOtherExemptDetails_Sheet1.RowCount += 1;
                            }
                            // All four columns, the amount included, are set through Value rather
                            // than Text.
                            sprOtherExemptDetails_Sheet1.Cells[j, 0].Value = objDtl.Category;
                            sprOtherExemptDetails_Sheet1.Cells[j, 1].Value = objDtl.SubCategory;
                            sprOtherExemptDetails_Sheet1.Cells[j, 2].Value = objDtl.OthAmount;
                            sprOtherExemptDetails_Sheet1.Cells[j, 3].Value = objDtl.Description;

                            j = (short)(j + 1);
                        }
                    }
                    finally
                    {
                    }
                }
                // Others is the only EI scalar guarded by a null check; when it is absent, the
                // text box keeps its previous content.
                if ((!Information.IsNothing(ITR3.ScheduleEI.Others)))
                {
                    txtOtherExemptIncome.Text = Conversions.ToString(ITR3.ScheduleEI.Others);
                }
                
                j = 0;
                // Both the parent and its detail list are checked before the DTAA grid is filled;
                // growth follows the same two checks as the agricultural-land grid.
                if ((!Information.IsNothing(ITR3.ScheduleEI.IncNotChrgblAsPerDTAA)) && (!Information.IsNothing(ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)))
                {
                    try
                    {
                        foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleEIJSon.IncNotChrgblAsPerDTAAJson.IncNotChrgblAsPerDTAADtlsJson objDtl_DTAA in ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls) 
                        {
                            if (ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls.Count >= ((this.sprEmtDTAA_Sheet1.RowCount - 1)))
                            {
                                this.sprEmtDTAA_Sheet1.RowCount += 1;
                            }
                            if (j >= ((this.sprEmtDTAA_Sheet1.RowCount - 1)))
                            {
                                this.sprEmtDTAA_Sheet1.RowCount += 1;
                            }
                            // The amount goes first, in column 0, ahead of nature, country,
                            // country code and article; head of income and the TRC flag go through
                            // Value.
                            sprEmtDTAA_Sheet1.Cells[j, 0].Text = Conversions.ToString(objDtl_DTAA.AmountOfIncome);
                            sprEmtDTAA_Sheet1.Cells[j, 1].Text = objDtl_DTAA.NatureOfIncome;
                            sprEmtDTAA_Sheet1.Cells[j, 2].Text = objDtl_DTAA.CountryName;
                            sprEmtDTAA_Sheet1.Cells[j, 3].Text = objDtl_DTAA.CountryCodeExcludingIndia;
                            sprEmtDTAA_Sheet1.Cells[j, 4].Text = objDtl_DTAA.ArticleOfDTAA;
                            sprEmtDTAA_Sheet1.Cells[j, 5].Value = objDtl_DTAA.HeadOfIncome;
                            sprEmtDTAA_Sheet1.Cells[j, 6].Value = objDtl_DTAA.TRCFlag;
                            j = (short)(j + 1);
                        }
                    }
                    finally
                    {
                    }
                }
                
                // Pass-through and total exempt income are copied as given, not derived from the
                // rows written above.
                txtExemptPass.Text = Conversions.ToString(ITR3.ScheduleEI.PassThrIncNotChrgblTax);
                txtISchEITotal.Text = Conversions.ToString(ITR3.ScheduleEI.TotalExemptInc);
            }
            #endregion
            // Reset for the pass-through grid, where one JSON entry can produce several rows and i
            // carries on across entries.
            i = 0;
            // Each SchedulePTI entry is expanded into one row per income head with a non-zero
            // amount, in a fixed order: house property, STCG 111A, STCG others, LTCG 112A, LTCG
            // others, Sec23FBB, section B and section C exempt details, dividend, then other
            // sources. Column 3 of each row holds a label naming the head.
            if ((!Information.IsNothing(ITR3.SchedulePTI)))
            {
                try
                {
                    foreach (ITR3_26MainJson.ITRJSon.SchedulePTIJson.SchedulePTIDtlsJson objDtl in ITR3.SchedulePTI.SchedulePTIDtls)
                    {
                        // This check grows the sheet only once i has reached RowCount; the check
                        // after it keeps one spare row past the write position.
                        if ((i >= this.sprPTI_Sheet1.RowCount))
                        {
                            this.sprPTI_Sheet1.RowCount += 1;
                        }
                         // The entry's flag, name and PAN are read once and repeated in columns 0
                         // to 2 of every row the entry produces.
                         string flag_inv = objDtl.InvstmntCvrdUs115UA115UB;
                         BusinesssName = objDtl.BusinessName;
                         PAN = objDtl.BusinessPAN;

                        // Example, with every head other than house property (500) and dividend
                        // (200) null, starting at i = 0 on a 1-row sheet: this check grows the
                        // sheet to 2 rows and house property fills row 0. The dividend check then
                        // sees 1 >= 1 and grows it to 3 rows, dividend fills row 1, and i ends at
                        // 2.
                        if ((i >= ((this.sprPTI_Sheet1.RowCount - 1))))
                        {
                            this.sprPTI_Sheet1.RowCount += 1;
                        }

                        // House property relies on the growth checks above instead of its own.
                        // Like every head except sections B and C, it leaves column 4 empty.
                        if ((!Information.IsNothing(objDtl.IncFromHP)) && Conversion.Val(objDtl.IncFromHP.AmountOfInc) != 0)
                        {
                            sprPTI_Sheet1.Cells[i, 0].Value = flag_inv;
                            sprPTI_Sheet1.Cells[i, 1].Text = BusinesssName;
                            sprPTI_Sheet1.Cells[i, 2].Text = PAN;
                            sprPTI_Sheet1.Cells[i, 3].Text =  ("House Property");
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objDtl.IncFromHP.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objDtl.IncFromHP.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objDtl.IncFromHP.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objDtl.IncFromHP.TDSAmount);
                            i = (short)(i + 1);
                        }

                        // CapitalGainsPTI is dereferenced without a check, so every entry must
                        // carry it even when it holds no gains.
                        if ((!Information.IsNothing(objDtl.CapitalGainsPTI.STCG_Sec111A)) && Conversion.Val(objDtl.CapitalGainsPTI.STCG_Sec111A.AmountOfInc) != 0)
                        {
                            if ((i >= ((this.sprPTI_Sheet1.RowCount - 1))))
                            {
                                this.sprPTI_Sheet1.RowCount += 1;
                            }
                            sprPTI_Sheet1.Cells[i, 0].Value = flag_inv;
                            sprPTI_Sheet1.Cells[i, 1].Text = BusinesssName;
                            sprPTI_Sheet1.Cells[i, 2].Text = PAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "STCG_Sec111A";
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objDtl.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objDtl.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objDtl.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objDtl.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                            i = (short)(i + 1);
                        }
                        
                        // Here the sheet grows as soon as the block exists, before the amount
                        // test, so a present block with a zero amount adds a row without writing
                        // one.
                        if ((!Information.IsNothing(objDtl.CapitalGainsPTI.STCG_Others)))
                        {
                            if ((i >= ((this.sprPTI_Sheet1.RowCount - 1))))
                            {
                                this.sprPTI_Sheet1.RowCount += 1;
                            }
                            if (Conversion.Val(objDtl.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0)
                            {
                                sprPTI_Sheet1.Cells[i, 0].Value = flag_inv;
                                sprPTI_Sheet1.Cells[i, 1].Text = BusinesssName;
                                sprPTI_Sheet1.Cells[i, 2].Text = PAN;
                                sprPTI_Sheet1.Cells[i, 3].Text = "STCG_Others";
                                sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objDtl.CapitalGainsPTI.STCG_Others.AmountOfInc);
                                sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objDtl.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                                sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objDtl.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                                sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objDtl.CapitalGainsPTI.STCG_Others.TDSAmount);
                                i = (short)(i + 1);
                            }
                        }

                        if ((!Information.IsNothing(objDtl.CapitalGainsPTI.LTCG_Sec112A)) && Conversion.Val(objDtl.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0)
                        {
                            if ((i >= ((this.sprPTI_Sheet1.RowCount - 1))))
                            {
                                this.sprPTI_Sheet1.RowCount += 1;
                            }
                            sprPTI_Sheet1.Cells[i, 0].Value = flag_inv;
                            sprPTI_Sheet1.Cells[i, 1].Text = BusinesssName;
                            sprPTI_Sheet1.Cells[i, 2].Text = PAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "LTCG_Sec112A";
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objDtl.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objDtl.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objDtl.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objDtl.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                            i = (short)(i + 1);
                        }

                        // LTCG_Others follows the same order as STCG_Others: grow first, then test
                        // the amount.
                        if ((!Information.IsNothing(objDtl.CapitalGainsPTI.LTCG_Others)))
                        {
                            if ((i >= ((this.sprPTI_Sheet1.RowCount - 1))))
                            {
                                this.sprPTI_Sheet1.RowCount += 1;
                            }
                            if (Conversion.Val(objDtl.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0)
                            {
                                sprPTI_Sheet1.Cells[i, 0].Value = flag_inv;
                                sprPTI_Sheet1.Cells[i, 1].Text = BusinesssName;
                                sprPTI_Sheet1.Cells[i, 2].Text = PAN;
                                sprPTI_Sheet1.Cells[i, 3].Text = "LTCG_Others";
                                sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objDtl.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                                sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objDtl.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
                                sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objDtl.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                                sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objDtl.CapitalGainsPTI.LTCG_Others.TDSAmount);
                                i = (short)(i + 1);
                            }
                        }
                        
                        // IncClmdPTI is also dereferenced without a check. Sec23FBB rows leave
                        // column 6 empty, since no loss-share figure is written for them.
                        if ((!Information.IsNothing(objDtl.IncClmdPTI.Sec23FBB)) && Conversion.Val(objDtl.IncClmdPTI.Sec23FBB.AmountOfInc) != 0)
                        {
                            if ((i >= ((this.sprPTI_Sheet1.RowCount - 1))))
                            {
                                this.sprPTI_Sheet1.RowCount += 1;
                            }
                            sprPTI_Sheet1.Cells[i, 0].Value = flag_inv;
                            sprPTI_Sheet1.Cells[i, 1].Text = BusinesssName;
                            sprPTI_Sheet1.Cells[i, 2].Text = PAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "Sec23FBB";
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objDtl.IncClmdPTI.Sec23FBB.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objDtl.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objDtl.IncClmdPTI.Sec23FBB.TDSAmount);
                            i = (short)(i + 1);
                        }

                        // Only SecBIncExmptDtl is checked; its nested SecBCIncExmptDtl must be
                        // present for the amount test. Section B and C rows are the only ones that
                        // put a section code in column 4.
                        if ((!Information.IsNothing(objDtl.IncClmdPTI.SecBIncExmptDtl)) && Conversion.Val(objDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
                        {
                            if ((i >= ((this.sprPTI_Sheet1.RowCount - 1))))
                            {
                                this.sprPTI_Sheet1.RowCount += 1;
                            }
                            sprPTI_Sheet1.Cells[i, 0].Value = flag_inv;
                            sprPTI_Sheet1.Cells[i, 1].Text = BusinesssName;
                            sprPTI_Sheet1.Cells[i, 2].Text = PAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "SectionBIncomeExmptDetails";
                            sprPTI_Sheet1.Cells[i, 4].Text = objDtl.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                            i = (short)(i + 1);
                        }

                        // Section C mirrors section B, reading the same nested detail shape from
                        // SecCIncExmptDtl.
                        if ((!Information.IsNothing(objDtl.IncClmdPTI.SecCIncExmptDtl)) && Conversion.Val(objDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
                        {
                            if ((i >= ((this.sprPTI_Sheet1.RowCount - 1))))
                            {
                                this.sprPTI_Sheet1.RowCount += 1;
                            }
                            sprPTI_Sheet1.Cells[i, 0].Value = flag_inv;
                            sprPTI_Sheet1.Cells[i, 1].Text = BusinesssName;
                            sprPTI_Sheet1.Cells[i, 2].Text = PAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "SectionCIncomeExmptDetails";
                            sprPTI_Sheet1.Cells[i, 4].Text = objDtl.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 6].Text = Conversions.ToString(objDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                            i = (short)(i + 1);
                        }
                        
                        // Dividend and other-source rows, like Sec23FBB, leave column 6 empty.
                        if ((!Information.IsNothing(objDtl.OS_Dividend)) && Conversion.Val(objDtl.OS_Dividend.AmountOfInc) != 0)
                        {
                            if ((i >= ((this.sprPTI_Sheet1.RowCount - 1))))
                            {
                                this.sprPTI_Sheet1.RowCount += 1;
                            }
                            sprPTI_Sheet1.Cells[i, 0].Value = flag_inv;
                            sprPTI_Sheet1.Cells[i, 1].Text = BusinesssName;
                            sprPTI_Sheet1.Cells[i, 2].Text = PAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "Dividend";
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objDtl.OS_Dividend.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objDtl.OS_Dividend.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objDtl.OS_Dividend.TDSAmount);
                            i = (short)(i + 1);
                        }

                        if ((!Information.IsNothing(objDtl.OS_Others)) && Conversion.Val(objDtl.OS_Others.AmountOfInc) != 0)
                        {
                            if ((i >= ((this.sprPTI_Sheet1.RowCount - 1))))
                            {
                                this.sprPTI_Sheet1.RowCount += 1;
                            }
                            sprPTI_Sheet1.Cells[i, 0].Value = flag_inv;
                            sprPTI_Sheet1.Cells[i, 1].Text = BusinesssName;
                            sprPTI_Sheet1.Cells[i, 2].Text = PAN;
                            sprPTI_Sheet1.Cells[i, 3].Text = "Others";
                            sprPTI_Sheet1.Cells[i, 5].Text = Conversions.ToString(objDtl.OS_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[i, 7].Text = Conversions.ToString(objDtl.OS_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[i, 8].Text = Conversions.ToString(objDtl.OS_Others.TDSAmount);
                            i = (short)(i + 1);
                        }
                    }
                }
                finally
                {}
            }
            // Invoked with a null sender and null arguments after the PTI block, whether or not
            // SchedulePTI was present, so it runs even when no pass-through rows were imported.
            this.sprPTI_Change(null, null);

            i = 0;
            if ((!Information.IsNothing(ITR3.ScheduleIF)))
            {
                i = 0;
                // Firm rows are written only when the detail list exists; the two totals below are
                // copied whenever ScheduleIF is present.
                if ((!Information.IsNothing(ITR3.ScheduleIF.PartnerFirmDetails)))
                {
                    try
                    {
                        foreach (BriteRex.API21.ITR3_26MainJson.ITRJSon.PartnerFirmDetailsJson objDtl in ITR3.ScheduleIF.PartnerFirmDetails)
                        {
                            // This grid has a single growth check, which adds a row while the
                            // sheet has no more than Count + 1 rows, regardless of i. With 2 firms
                            // and a 1-row sheet, the first pass grows it to 2 rows and the second
                            // to 3, covering rows 0 and 1.
                            if ((ITR3.ScheduleIF.PartnerFirmDetails.Count >= ((this.sprSchIFPartenerDetail_Sheet1.RowCount - 1))))
                            {
                                this.sprSchIFPartenerDetail_Sheet1.RowCount += 1;
                            }
                            this.sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text = objDtl.FirmName;
                            this.sprSchIFPartenerDetail_Sheet1.Cells[i, 1].Text = objDtl.FirmPAN;
                            // The audit and Sec92E flags are written as Text, unlike the flag
                            // columns of the other grids, which use Value.
                            this.sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text = objDtl.IsLiableToAudit;
                            this.sprSchIFPartenerDetail_Sheet1.Cells[i, 3].Text = objDtl.Sec92EFirmFlag;
                            // The profit share is stored as a fraction, so 25 becomes 0.25.
                            this.sprSchIFPartenerDetail_Sheet1.Cells[i, 4].Text = Conversions.ToString((Conversion.Val(objDtl.ProfitSharePercent) / 100.0));
                            this.sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Text = Conversions.ToString(objDtl.ProfitShareAmt);
                            this.sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Text = Conversions.ToString(objDtl.FirmCapBalOn31Mar);
                            i = (short)(i + 1);
                        }
                    }
                    finally
                    {
                    }
                }
                // Totals come from the JSON as given and are set even when PartnerFirmDetails is
                // null.
                this.txtTotalAmtOfShare.Text = Conversions.ToString(ITR3.ScheduleIF.TotalProfitShareAmt);
                this.txtCapitalBalance.Text = Conversions.ToString(ITR3.ScheduleIF.TotalFirmCapBalOn31Mar);

            }
        }
        #endregion
    }
}
