/*
 * Copies sections of a parsed return object (`ITR6JSon`) into this form's spreadsheet grids and
 * text boxes, one import method per schedule. Each method first checks that its section is not
 * Nothing. It then walks the section's detail lists, adds grid rows when the write position nears
 * the end, and writes cell text or values. Some methods then call a grid's change handler
 * themselves. The grids are filled from row 0 and never cleared, so rows past the imported ones
 * keep whatever they held before. The member `i` is the row index for the GST, EI and IF imports;
 * the FSI and TR imports use a local counter.
 */
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.Devices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {

            /// <summary>
            /// Fills the foreign-income grid with one row per income head per country, then the
            /// tax-relief grid and its totals. The ref parameter is only read here.
            /// </summary>
            private void ImportScheduleFSI(ref ITR6JSon ITR6)
            {



                // `cnt` is the next row to write in the FSI grid. It counts rows, not countries: a
                // country with all four heads takes four rows.
                var cnt = default(short);
                // These hold the current country's identity so it can be repeated on every head
                // row written for that country.
                string strCountryName, strCountryCdExclIndia, strTaxIdenFore;
                {
                    // `withBlock` is used only for the null check below; the loop reads `ITR6`
                    // directly.
                    var withBlock = ITR6;
                    if (!Information.IsNothing(withBlock.ScheduleFSI))
                    {
                            // Heads are written in a fixed order: house property, business,
                            // capital gain, other sources. A detail with none of them writes no
                            // row, though the check below may still add one.
                            foreach (var ScheduleFSICntDet in ITR6.ScheduleFSI.ScheduleFSIDtls)
                            {
                                // This first check keeps row `cnt` inside the sheet. Each head
                                // block below grows the sheet again when `cnt` reaches `RowCount -
                                // 1`, so a spare empty row stays after the last row written.
                                if (cnt >= sprITR2SchdFSI_Sheet1.RowCount)
                                {
                                    var withBlock1 = sprITR2SchdFSI_Sheet1;
                                    withBlock1.RowCount = withBlock1.RowCount + 1;
                                }

                                strCountryName = ScheduleFSICntDet.CountryName;
                                strCountryCdExclIndia = ScheduleFSICntDet.CountryCodeExcludingIndia;
                                strTaxIdenFore = ScheduleFSICntDet.TaxIdentificationNo;

                                // Column 3 holds a fixed label naming the head. Columns 4 to 7 get
                                // the amounts as text, and column 8 gets the relief section string
                                // as given.
                                if (!Information.IsNothing(ScheduleFSICntDet.IncFromHP))
                                {
                                    // Example: with RowCount 3 and cnt 2, the test 2 >= 2 holds,
                                    // RowCount becomes 4, row 2 is written, and cnt moves to 3,
                                    // leaving row 3 empty.
                                    if (cnt >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                                    {
                                        var withBlock2 = sprITR2SchdFSI_Sheet1;
                                        withBlock2.RowCount = withBlock2.RowCount + 1;
                                    }

                                    var withBlock3 = sprITR2SchdFSI_Sheet1;
                                    withBlock3.Cells[(int)(cnt), 0].Text = strCountryName;
                                    withBlock3.Cells[(int)(cnt), 1].Text = strCountryCdExclIndia;
                                    withBlock3.Cells[(int)(cnt), 2].Text = strTaxIdenFore;
                                    withBlock3.Cells[(int)(cnt), 3].Text = "House Property";
                                    withBlock3.Cells[(int)(cnt), 4].Text = Conversions.ToString(ScheduleFSICntDet.IncFromHP.IncFrmOutsideInd);
                                    withBlock3.Cells[(int)(cnt), 5].Text = Conversions.ToString(ScheduleFSICntDet.IncFromHP.TaxPaidOutsideInd);
                                    withBlock3.Cells[(int)(cnt), 6].Text = Conversions.ToString(ScheduleFSICntDet.IncFromHP.TaxPayableinInd);
                                    withBlock3.Cells[(int)(cnt), 7].Text = Conversions.ToString(ScheduleFSICntDet.IncFromHP.TaxReliefinInd);
                                    withBlock3.Cells[(int)(cnt), 8].Text = ScheduleFSICntDet.IncFromHP.DTAAReliefUs90or90A;
                                    // `cnt` is a short, so each increment goes through an int
                                    // addition and a cast back.
                                    cnt = (short)(cnt + 1);
                                }

                                // Same layout as the house property row, labelled for business
                                // income.
                                if (!Information.IsNothing(ScheduleFSICntDet.IncFromBusiness))
                                {
                                    if (cnt >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                                    {
                                        var withBlock4 = sprITR2SchdFSI_Sheet1;
                                        withBlock4.RowCount = withBlock4.RowCount + 1;
                                    }

                                    var withBlock5 = sprITR2SchdFSI_Sheet1;
                                    withBlock5.Cells[(int)(cnt), 0].Text = strCountryName;
                                    withBlock5.Cells[(int)(cnt), 1].Text = strCountryCdExclIndia;
                                    withBlock5.Cells[(int)(cnt), 2].Text = strTaxIdenFore;
                                    withBlock5.Cells[(int)(cnt), 3].Text = "Business or Profession";
                                    withBlock5.Cells[(int)(cnt), 4].Text = Conversions.ToString(ScheduleFSICntDet.IncFromBusiness.IncFrmOutsideInd);
                                    withBlock5.Cells[(int)(cnt), 5].Text = Conversions.ToString(ScheduleFSICntDet.IncFromBusiness.TaxPaidOutsideInd);
                                    withBlock5.Cells[(int)(cnt), 6].Text = Conversions.ToString(ScheduleFSICntDet.IncFromBusiness.TaxPayableinInd);
                                    withBlock5.Cells[(int)(cnt), 7].Text = Conversions.ToString(ScheduleFSICntDet.IncFromBusiness.TaxReliefinInd);
                                    withBlock5.Cells[(int)(cnt), 8].Text = ScheduleFSICntDet.IncFromBusiness.DTAAReliefUs90or90A;
                                    cnt = (short)(cnt + 1);
                                }

                                // Same layout, labelled for capital gains.
                                if (!Information.IsNothing(ScheduleFSICntDet.IncCapGain))
                                {
                                    if (cnt >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                                    {
                                        var withBlock6 = sprITR2SchdFSI_Sheet1;
                                        withBlock6.RowCount = withBlock6.RowCount + 1;
                                    }

                                    var withBlock7 = sprITR2SchdFSI_Sheet1;
                                    withBlock7.Cells[(int)(cnt), 0].Text = strCountryName;
                                    withBlock7.Cells[(int)(cnt), 1].Text = strCountryCdExclIndia;
                                    withBlock7.Cells[(int)(cnt), 2].Text = strTaxIdenFore;
                                    withBlock7.Cells[(int)(cnt), 3].Text = "Capital Gain";
                                    withBlock7.Cells[(int)(cnt), 4].Text = Conversions.ToString(ScheduleFSICntDet.IncCapGain.IncFrmOutsideInd);
                                    withBlock7.Cells[(int)(cnt), 5].Text = Conversions.ToString(ScheduleFSICntDet.IncCapGain.TaxPaidOutsideInd);
                                    withBlock7.Cells[(int)(cnt), 6].Text = Conversions.ToString(ScheduleFSICntDet.IncCapGain.TaxPayableinInd);
                                    withBlock7.Cells[(int)(cnt), 7].Text = Conversions.ToString(ScheduleFSICntDet.IncCapGain.TaxReliefinInd);
                                    withBlock7.Cells[(int)(cnt), 8].Text = ScheduleFSICntDet.IncCapGain.DTAAReliefUs90or90A;
                                    cnt = (short)(cnt + 1);
                                }

                                // Same layout, labelled for other sources.
                                if (!Information.IsNothing(ScheduleFSICntDet.IncOthSrc))
                                {
                                    if (cnt >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                                    {
                                        var withBlock8 = sprITR2SchdFSI_Sheet1;
                                        withBlock8.RowCount = withBlock8.RowCount + 1;
                                    }

                                    var withBlock9 = sprITR2SchdFSI_Sheet1;
                                    withBlock9.Cells[(int)(cnt), 0].Text = strCountryName;
                                    withBlock9.Cells[(int)(cnt), 1].Text = strCountryCdExclIndia;
                                    withBlock9.Cells[(int)(cnt), 2].Text = strTaxIdenFore;
                                    withBlock9.Cells[(int)(cnt), 3].Text = "Other Sources";
                                    withBlock9.Cells[(int)(cnt), 4].Text = Conversions.ToString(ScheduleFSICntDet.IncOthSrc.IncFrmOutsideInd);
                                    withBlock9.Cells[(int)(cnt), 5].Text = Conversions.ToString(ScheduleFSICntDet.IncOthSrc.TaxPaidOutsideInd);
                                    withBlock9.Cells[(int)(cnt), 6].Text = Conversions.ToString(ScheduleFSICntDet.IncOthSrc.TaxPayableinInd);
                                    withBlock9.Cells[(int)(cnt), 7].Text = Conversions.ToString(ScheduleFSICntDet.IncOthSrc.TaxReliefinInd);
                                    withBlock9.Cells[(int)(cnt), 8].Text = ScheduleFSICntDet.IncOthSrc.DTAAReliefUs90or90A;
                                    cnt = (short)(cnt + 1);
                                }
                            }
                    }
                }

                // Resets the counter so the tax-relief grid is also filled from its row 0.
                cnt = 0;

                if (!Information.IsNothing(ITR6.ScheduleTR1))
                {
                    if (!Information.IsNothing(ITR6.ScheduleTR1.ScheduleTR))
                    {
                            // One row per entry. This loop grows the sheet only when `cnt` reaches
                            // `RowCount`, so no spare row is kept here.
                            foreach (var ScheduleCntDets in ITR6.ScheduleTR1.ScheduleTR)
                            {
                                if (cnt >= sprITR2SchdTR_Sheet1.RowCount)
                                {
                                    var withBlock10 = sprITR2SchdTR_Sheet1;
                                    withBlock10.RowCount = withBlock10.RowCount + 1;
                                }

                                var withBlock11 = sprITR2SchdTR_Sheet1;
                                withBlock11.Cells[(int)(cnt), 0].Text = ScheduleCntDets.CountryName;
                                withBlock11.Cells[(int)(cnt), 1].Text = ScheduleCntDets.CountryCodeExcludingIndia;
                                withBlock11.Cells[(int)(cnt), 2].Text = ScheduleCntDets.TaxIdentificationNo;
                                withBlock11.Cells[(int)(cnt), 3].Text = Conversions.ToString(ScheduleCntDets.TaxPaidOutsideIndia);
                                withBlock11.Cells[(int)(cnt), 4].Text = Conversions.ToString(ScheduleCntDets.TaxReliefOutsideIndia);
                                withBlock11.Cells[(int)(cnt), 5].Text = ScheduleCntDets.ReliefClaimedUsSection;
                                cnt = (short)(cnt + 1);
                            }
                    }

                    // `Conversion.Val` turns each total into a double, with 0 for a value that
                    // starts with no number, so the boxes show plain numbers.
                    txtTotTaxOnFSI.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TotalTaxOutsideIndia));
                    txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TotalTaxReliefOutsideIndia));
                    txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TaxReliefOutsideIndiaDTAA));
                    txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA));
                    // The compare is case-sensitive (binary) and treats Nothing as an empty
                    // string. Only exactly "YES" selects "Yes"; any other value, including
                    // Nothing, selects "No".
                    if (Operators.CompareString(ITR6.ScheduleTR1.TaxPaidOutsideIndFlg, "YES", false) == 0)
                    {
                        cboTR.Text = "Yes";
                    }
                    else
                    {
                        cboTR.Text = "No";
                    }

                    txtTotalTaxRefund.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.AmtTaxRefunded));
                    // The assessment-year text is copied as is, with no numeric conversion.
                    txtTaxReliefAY.Text = ITR6.ScheduleTR1.AssmtYrTaxRelief;
                }

                // Calls the TR grid's change handler directly, with no sender or event args, so
                // the code that runs on an edit of that grid also runs after an import. It runs
                // even when `ScheduleTR1` is absent.
                sprITR2SchdTR_Change(null, null);
            }

            /// <summary>
            /// Loads one GST grid row per GSTIN turnover entry, then calls the grid's change
            /// handler.
            /// </summary>
            private void ImportScheduleGST(ref ITR6JSon ITR6)
            {
                // `i` is shared with the other import methods, so it is reset before use.
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleGST))
                {
                        foreach (var ScheduleGSTDet in ITR6.ScheduleGST.TurnoverGrsRcptForGSTIN)
                        {
                            // Growth is based on `NonEmptyRowCount`, the sheet's count of rows
                            // holding data, not on `RowCount` as in the other grids.
                            if (i >= sprGST_Sheet1.NonEmptyRowCount - 1)
                            {
                                var withBlock = sprGST_Sheet1;
                                withBlock.RowCount = withBlock.RowCount + 1;
                            }

                            var withBlock1 = sprGST_Sheet1;
                            withBlock1.Cells[i, 0].Text = ScheduleGSTDet.GSTINNo;
                            // The amount goes into `Value` rather than `Text`, so the cell
                            // receives the object itself instead of a string form.
                            withBlock1.Cells[i, 1].Value = ScheduleGSTDet.AmtTurnGrossRcptGSTIN;
                            i += 1;
                        }
                }

                // Runs the GST grid's change handler as if the user had edited the grid, including
                // when `ScheduleGST` is absent.
                sprGST_Change(null, null);
            }

            /// <summary>
            /// Copies the four capital and revenue payment and receipt amounts into their text
            /// boxes. When `ScheduleFD` is absent the boxes keep their earlier content.
            /// </summary>
            private void ImportScheduleFD(ref ITR6JSon ITR6)
            {
                if (!Information.IsNothing(ITR6.ScheduleFD))
                {
                    txtCapitalPayments.Text = Conversions.ToString(ITR6.ScheduleFD.PaymntMadeOnCapitalAcc);
                    txtRevenuePayments.Text = Conversions.ToString(ITR6.ScheduleFD.PaymntMadeOnRevenueAcc);
                    txtCapitalReceipts.Text = Conversions.ToString(ITR6.ScheduleFD.ReceiptsOnCapitalAcc);
                    txtRevenueReceipts.Text = Conversions.ToString(ITR6.ScheduleFD.ReceiptsOnRevenueAcc);
                }
            }

            /// <summary>
            /// Loads the exempt income schedule (agricultural income, land rows, other exempt rows,
            /// DTAA rows and totals), then the firm-partnership schedule. Both are optional and
            /// handled independently.
            /// </summary>
            private void ImportScheduleEI_IF(ref ITR6JSon ITR6)
            {

                if (!Information.IsNothing(ITR6.ScheduleEI))
                {
                    txtInterestExmptIncome.Text = Conversions.ToString(ITR6.ScheduleEI.InterestInc);
                    txtGrossAgri.Text = Conversions.ToString(ITR6.ScheduleEI.GrossAgriRecpt);
                    txtExpenditureIncome.Text = Conversions.ToString(ITR6.ScheduleEI.ExpIncAgri);
                    txtUnabsorbedAgriIncome.Text = Conversions.ToString(ITR6.ScheduleEI.UnabAgriLossPrev8);
                    // These five amounts are copied as strings. Unlike the TR totals, they are not
                    // passed through `Conversion.Val`.
                    txtNetAgriIncome.Text = Conversions.ToString(ITR6.ScheduleEI.NetAgriIncOrOthrIncRule7);

                    // Land detail rows start at row 0. Like the FSI head blocks, they keep a spare
                    // row after the last one written.
                    i = 0;
                    if (!Information.IsNothing(ITR6.ScheduleEI.ExcNetAgriInc))
                    {
                            foreach (var ScheduleExmpDet in ITR6.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                            {
                                if (i >= sprEIagri_Sheet1.RowCount - 1)
                                {
                                    var withBlock3 = sprEIagri_Sheet1;
                                    withBlock3.RowCount = withBlock3.RowCount + 1;
                                }

                                var withBlock4 = sprEIagri_Sheet1;
                                withBlock4.Cells[i, 0].Text = ScheduleExmpDet.NameOfDistrict;
                                withBlock4.Cells[i, 1].Text = Conversions.ToString(ScheduleExmpDet.PinCode);
                                withBlock4.Cells[i, 2].Text = Conversions.ToString(ScheduleExmpDet.MeasurementOfLand);
                                // The owned and irrigated flags are set through `Value`, so the
                                // cells get the flag objects rather than their text.
                                withBlock4.Cells[i, 3].Value = ScheduleExmpDet.AgriLandOwnedFlag;
                                withBlock4.Cells[i, 4].Value = ScheduleExmpDet.AgriLandIrrigatedFlag;
                                i += 1;
                            }
                    }

                    // The other-exempt grid is shared by an optional dividend row and the detail
                    // rows, with one running index across both.
                    i = 0;
                    if (!Information.IsNothing(ITR6.ScheduleEI.OthersInc))
                    {
                        // The dividend row is written, always at row 0, only when the description
                        // is exactly "Dividend" (case-sensitive). Otherwise the detail rows begin
                        // at row 0.
                        if (Operators.CompareString(ITR6.ScheduleEI.OthersInc.NatureofDescDivName, "Dividend", false) == 0)
                        {
                            if (i >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                            {
                                var withBlock5 = sprOtherExemptDetails_Sheet1;
                                withBlock5.RowCount = withBlock5.RowCount + 1;
                            }

                            var withBlock6 = sprOtherExemptDetails_Sheet1;
                            withBlock6.Cells[i, 0].Value = ITR6.ScheduleEI.OthersInc.NatureofDescDivName;
                            withBlock6.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleEI.OthersInc.OthDividendAmt);
                            i += 1;
                        }

                        // These rows follow the dividend row when there is one. Example: with a
                        // dividend row, the first detail entry goes to row 1.
                        if (!Information.IsNothing(ITR6.ScheduleEI.OthersInc.OthersIncDtls))
                        {
                                foreach (var ScheduleExincDtls in ITR6.ScheduleEI.OthersInc.OthersIncDtls)
                                {
                                    if (i >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                                    {
                                        var withBlock7 = sprOtherExemptDetails_Sheet1;
                                        withBlock7.RowCount = withBlock7.RowCount + 1;
                                    }

                                    var withBlock8 = sprOtherExemptDetails_Sheet1;
                                    withBlock8.Cells[i, 0].Value = ScheduleExincDtls.NatureExempt;
                                    withBlock8.Cells[i, 1].Text = ScheduleExincDtls.OthNatOfInc;
                                    withBlock8.Cells[i, 2].Text = Conversions.ToString(ScheduleExincDtls.OthAmount);
                                    withBlock8.Cells[i, 3].Text = Conversions.ToString(ScheduleExincDtls.AcknowledgementNum);
                                    withBlock8.Cells[i, 4].Value = ScheduleExincDtls.FormFiled;
                                    // The date is written only when `IsDate` accepts it. The
                                    // parsed value is reformatted as day/month/four-digit year,
                                    // and an unparseable or empty date leaves column 5 unchanged.
                                    if (Information.IsDate(ScheduleExincDtls.DateofFormFiled))
                                    {
                                        withBlock8.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(ScheduleExincDtls.DateofFormFiled), "dd/MM/yyyy");
                                    }

                                    i += 1;
                                }
                        }
                    }

                    // The overall other-exempt amount is set whether or not `OthersInc` was
                    // present.
                    txtOtherExemptIncome.Text = Conversions.ToString(ITR6.ScheduleEI.Others);

                    // DTAA rows start at row 0 and keep the same spare-row growth rule.
                    i = 0;
                    if (!Information.IsNothing(ITR6.ScheduleEI.IncNotChrgblAsPerDTAA))
                    {
                            foreach (var ScheduleIncNotChrgbl in ITR6.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                            {
                                if (i >= sprEmtDTAA_Sheet1.RowCount - 1)
                                {
                                    var withBlock9 = sprEmtDTAA_Sheet1;
                                    withBlock9.RowCount = withBlock9.RowCount + 1;
                                }

                                var withBlock10 = sprEmtDTAA_Sheet1;
                                withBlock10.Cells[i, 0].Text = Conversions.ToString(ScheduleIncNotChrgbl.AmountOfIncome);
                                withBlock10.Cells[i, 1].Text = ScheduleIncNotChrgbl.NatureOfIncome;
                                withBlock10.Cells[i, 2].Text = ScheduleIncNotChrgbl.CountryName;
                                withBlock10.Cells[i, 3].Text = ScheduleIncNotChrgbl.CountryCodeExcludingIndia;
                                withBlock10.Cells[i, 4].Text = ScheduleIncNotChrgbl.ArticleOfDTAA;
                                // Head of income and the TRC flag are set through `Value`; the
                                // other columns are set as text.
                                withBlock10.Cells[i, 5].Value = ScheduleIncNotChrgbl.HeadOfIncome;
                                withBlock10.Cells[i, 6].Value = ScheduleIncNotChrgbl.TRCFlag;
                                i += 1;
                            }

                        // The DTAA grid handler and the next two totals run only inside this
                        // block, so when `IncNotChrgblAsPerDTAA` is absent the pass-through and
                        // total exempt boxes are not filled.
                        sprEmtDTAA_Change(null, null);

                        txtExemptPass.Text = Conversions.ToString(ITR6.ScheduleEI.PassThrIncNotChrgblTax);
                        txtISchEITotal.Text = Conversions.ToString(ITR6.ScheduleEI.TotalExemptInc);
                    }
                }

                // Firm totals are filled first, then one grid row per partner firm.
                if (!Information.IsNothing(ITR6.ScheduleIF))
                {
                    txtTotalAmtOfShare.Text = Conversions.ToString(ITR6.ScheduleIF.TotalProfitShareAmt);
                    txtCapitalBalance.Text = Conversions.ToString(ITR6.ScheduleIF.TotalFirmCapBalOn31Mar);
                    i = 0;
                    if (!Information.IsNothing(ITR6.ScheduleIF.PartnerFirmDetails))
                    {
                            foreach (var SchdIFPartenerDtl in ITR6.ScheduleIF.PartnerFirmDetails)
                            {
                                // This test compares the list's `Count` with `RowCount - 1`, not
                                // the current index. While it holds, each pass adds one row; once
                                // the sheet has two more rows than the list has entries, no more
                                // rows are added.
                                if (ITR6.ScheduleIF.PartnerFirmDetails.Count >= sprSchIFPartenerDetail_Sheet1.RowCount - 1)
                                {
                                    var withBlock15 = sprSchIFPartenerDetail_Sheet1;
                                    withBlock15.RowCount = withBlock15.RowCount + 1;
                                }

                                var withBlock16 = sprSchIFPartenerDetail_Sheet1;
                                withBlock16.Cells[i, 0].Text = SchdIFPartenerDtl.FirmName;
                                withBlock16.Cells[i, 1].Text = SchdIFPartenerDtl.FirmPAN;
                                withBlock16.Cells[i, 2].Text = SchdIFPartenerDtl.IsLiableToAudit;
                                withBlock16.Cells[i, 3].Text = SchdIFPartenerDtl.Sec92EFirmFlag;
                                // The share percent goes through `Conversion.Val` and is divided
                                // by 100, so 25 is written as 0.25 and a non-numeric value as 0.
                                withBlock16.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(SchdIFPartenerDtl.ProfitSharePercent) / 100d);
                                withBlock16.Cells[i, 5].Text = Conversions.ToString(SchdIFPartenerDtl.ProfitShareAmt);
                                // Capital balance and firm type follow; firm type is copied as is.
                                withBlock16.Cells[i, 6].Text = Conversions.ToString(SchdIFPartenerDtl.FirmCapBalOn31Mar);
                                withBlock16.Cells[i, 7].Text = SchdIFPartenerDtl.FirmType;
                                i += 1;
                            }
                    }
                }
            }

        
    }
}
