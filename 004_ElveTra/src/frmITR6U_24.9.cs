/*
 * Copies schedule data from a parsed ITR6 JSON object into the form's Spread sheets and text
 * boxes, with one import method per group of schedules. Each method checks its top-level schedule
 * object for Nothing before reading it, so an absent schedule leaves the matching controls as they
 * were. Grid imports walk a list with a row cursor and write cells in place from row 0 without
 * clearing the sheet first. They add one row to RowCount whenever the cursor nears the end of the
 * sheet. ImportScheduleGST and ImportScheduleEI_IF use the variable i, declared outside these
 * methods, as that cursor and reset it to 0 before each list. After filling some grids, a method
 * calls that grid's change handler directly with null sender and arguments.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Fills the foreign income grid with one row for each income head present in each
        /// ScheduleFSI detail, then fills the tax relief grid and its totals from ScheduleTR1.
        /// rowIndex is a short that is incremented in a checked context, so more than 32767 rows
        /// throws OverflowException instead of wrapping.
        /// </summary>
        private void ImportScheduleFSI(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            short rowIndex = 0;
            string countryName, countryCode, taxIdNo;

            if (!Information.IsNothing(ITR6.ScheduleFSI))
            {
                foreach (var fsiDetail in ITR6.ScheduleFSI.ScheduleFSIDtls)
                {
                    // This adds a row only when the cursor has gone past the sheet, such as when
                    // RowCount starts at 0. The per-head checks below normally keep a spare row
                    // ahead of the cursor.
                    if (rowIndex >= sprITR2SchdFSI_Sheet1.RowCount)
                    {
                        var sheet = sprITR2SchdFSI_Sheet1;
                        sheet.RowCount += 1;
                    }

                    // The country fields are read once per detail and repeated on every row that
                    // detail produces.
                    countryName = fsiDetail.CountryName;
                    countryCode = fsiDetail.CountryCodeExcludingIndia;
                    taxIdNo = fsiDetail.TaxIdentificationNo;

                    // Each of the four heads that is not Nothing gets its own row, always in the
                    // order House Property, Business or Profession, Capital Gain, Other Sources. A
                    // detail with none of them writes nothing and leaves rowIndex unchanged.
                    if (!Information.IsNothing(fsiDetail.IncFromHP))
                    {
                        // Growing when rowIndex reaches RowCount - 1 keeps one empty row after the
                        // row being written. With RowCount 1 and rowIndex 0, the sheet grows to 2,
                        // row 0 is filled, and rowIndex becomes 1.
                        if (rowIndex >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            var sheet = sprITR2SchdFSI_Sheet1;
                            sheet.RowCount += 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 0].Text = countryName;
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 1].Text = countryCode;
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 2].Text = taxIdNo;
                        // Column 3 holds the head label, columns 4 to 7 hold the four amounts as
                        // text, and column 8 holds the DTAA relief string as given.
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 3].Text = "House Property";
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 4].Text = Conversions.ToString(fsiDetail.IncFromHP.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 5].Text = Conversions.ToString(fsiDetail.IncFromHP.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 6].Text = Conversions.ToString(fsiDetail.IncFromHP.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 7].Text = Conversions.ToString(fsiDetail.IncFromHP.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 8].Text = fsiDetail.IncFromHP.DTAAReliefUs90or90A;
                        rowIndex = checked((short)(rowIndex + 1));
                    }

                    // This uses the same grow-then-write pattern as the house property row,
                    // starting at whichever row the previous head left rowIndex on.
                    if (!Information.IsNothing(fsiDetail.IncFromBusiness))
                    {
                        if (rowIndex >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            var sheet = sprITR2SchdFSI_Sheet1;
                            sheet.RowCount += 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 0].Text = countryName;
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 1].Text = countryCode;
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 2].Text = taxIdNo;
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 3].Text = "Business or Profession";
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 4].Text = Conversions.ToString(fsiDetail.IncFromBusiness.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 5].Text = Conversions.ToString(fsiDetail.IncFromBusiness.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 6].Text = Conversions.ToString(fsiDetail.IncFromBusiness.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 7].Text = Conversions.ToString(fsiDetail.IncFromBusiness.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 8].Text = fsiDetail.IncFromBusiness.DTAAReliefUs90or90A;
                        rowIndex = checked((short)(rowIndex + 1));
                    }

                    if (!Information.IsNothing(fsiDetail.IncCapGain))
                    {
                        if (rowIndex >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            var sheet = sprITR2SchdFSI_Sheet1;
                            sheet.RowCount += 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 0].Text = countryName;
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 1].Text = countryCode;
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 2].Text = taxIdNo;
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 3].Text = "Capital Gain";
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 4].Text = Conversions.ToString(fsiDetail.IncCapGain.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 5].Text = Conversions.ToString(fsiDetail.IncCapGain.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 6].Text = Conversions.ToString(fsiDetail.IncCapGain.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 7].Text = Conversions.ToString(fsiDetail.IncCapGain.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 8].Text = fsiDetail.IncCapGain.DTAAReliefUs90or90A;
                        rowIndex = checked((short)(rowIndex + 1));
                    }

                    // This is the last head. After it, rowIndex points at the first row for the
                    // next detail.
                    if (!Information.IsNothing(fsiDetail.IncOthSrc))
                    {
                        if (rowIndex >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            var sheet = sprITR2SchdFSI_Sheet1;
                            sheet.RowCount += 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 0].Text = countryName;
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 1].Text = countryCode;
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 2].Text = taxIdNo;
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 3].Text = "Other Sources";
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 4].Text = Conversions.ToString(fsiDetail.IncOthSrc.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 5].Text = Conversions.ToString(fsiDetail.IncOthSrc.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 6].Text = Conversions.ToString(fsiDetail.IncOthSrc.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 7].Text = Conversions.ToString(fsiDetail.IncOthSrc.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[rowIndex, 8].Text = fsiDetail.IncOthSrc.DTAAReliefUs90or90A;
                        rowIndex = checked((short)(rowIndex + 1));
                    }
                }
            }

            // The cursor restarts at 0 because the relief grid is a separate sheet filled from its
            // top row.
            rowIndex = 0;
            if (!Information.IsNothing(ITR6.ScheduleTR1))
            {
                if (!Information.IsNothing(ITR6.ScheduleTR1.ScheduleTR))
                {
                    foreach (var trDetail in ITR6.ScheduleTR1.ScheduleTR)
                    {
                        // Unlike the FSI heads, this check grows the sheet only once rowIndex
                        // reaches RowCount, so no spare row is kept. With RowCount 2, items one
                        // and two fill rows 0 and 1, and the third item adds row 2.
                        if (rowIndex >= sprITR2SchdTR_Sheet1.RowCount)
                        {
                            var sheet = sprITR2SchdTR_Sheet1;
                            sheet.RowCount += 1;
                        }

                        sprITR2SchdTR_Sheet1.Cells[rowIndex, 0].Text = trDetail.CountryName;
                        sprITR2SchdTR_Sheet1.Cells[rowIndex, 1].Text = trDetail.CountryCodeExcludingIndia;
                        sprITR2SchdTR_Sheet1.Cells[rowIndex, 2].Text = trDetail.TaxIdentificationNo;
                        sprITR2SchdTR_Sheet1.Cells[rowIndex, 3].Text = Conversions.ToString(trDetail.TaxPaidOutsideIndia);
                        sprITR2SchdTR_Sheet1.Cells[rowIndex, 4].Text = Conversions.ToString(trDetail.TaxReliefOutsideIndia);
                        sprITR2SchdTR_Sheet1.Cells[rowIndex, 5].Text = trDetail.ReliefClaimedUsSection;
                        rowIndex = checked((short)(rowIndex + 1));
                    }
                }

                // Val takes the leading number of the value's text form, so non-numeric text shows
                // as 0 instead of throwing.
                txtTotTaxOnFSI.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TotalTaxOutsideIndia));
                txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TotalTaxReliefOutsideIndia));
                txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TaxReliefOutsideIndiaDTAA));
                txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA));
                // Passing false selects a binary, case-sensitive compare. Only the exact text YES
                // selects Yes; any other text, or Nothing (compared as an empty string), selects
                // No.
                if (Operators.CompareString(ITR6.ScheduleTR1.TaxPaidOutsideIndFlg, "YES", false) == 0)
                {
                    cboTR.Text = "Yes";
                }
                else
                {
                    cboTR.Text = "No";
                }

                txtTotalTaxRefund.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.AmtTaxRefunded));
                // The assessment year is copied as text without conversion.
                txtTaxReliefAY.Text = ITR6.ScheduleTR1.AssmtYrTaxRelief;
            }

            // The handler runs whether or not ScheduleTR1 was present, after all relief cells are
            // written. It receives null sender and args.
            sprITR2SchdTR_Change(null, null);
        }

        /// <summary>
        /// Writes each GSTIN and its turnover amount into the GST grid from row 0, then runs the
        /// grid's change handler even when ScheduleGST is Nothing.
        /// </summary>
        private void ImportScheduleGST(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            i = 0;
            if (!Information.IsNothing(ITR6.ScheduleGST))
            {
                foreach (var gstDetail in ITR6.ScheduleGST.TurnoverGrsRcptForGSTIN)
                {
                    // This test uses the number of rows holding data, not RowCount. On an empty
                    // sheet the first item compares 0 against -1 and adds a row. After row 0 is
                    // written, the next item compares 1 against 0 and adds another, so while rows
                    // fill from the top each GSTIN adds a row.
                    if (i >= sprGST_Sheet1.NonEmptyRowCount - 1)
                    {
                        var sheet = sprGST_Sheet1;
                        sheet.RowCount += 1;
                    }

                    sprGST_Sheet1.Cells[i, 0].Text = gstDetail.GSTINNo;
                    // The amount goes into Value rather than Text, so the cell receives the value
                    // itself instead of a converted string.
                    sprGST_Sheet1.Cells[i, 1].Value = gstDetail.AmtTurnGrossRcptGSTIN;
                    i += 1;
                }
            }

            sprGST_Change(null, null);
        }

        /// <summary>
        /// Copies the capital and revenue payment and receipt amounts into their four text boxes
        /// when ScheduleFD is present.
        /// </summary>
        private void ImportScheduleFD(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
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
        /// Loads ScheduleEI amounts into text boxes and three grids (agricultural land, other
        /// exempt items, income not chargeable under DTAA), then ScheduleIF partner firm rows into
        /// a fourth grid. ScheduleIF is read even when ScheduleEI is Nothing. Each grid starts at
        /// row 0 with the cursor i.
        /// </summary>
        private void ImportScheduleEI_IF(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!Information.IsNothing(ITR6.ScheduleEI))
            {
                txtInterestExmptIncome.Text = Conversions.ToString(ITR6.ScheduleEI.InterestInc);
                txtGrossAgri.Text = Conversions.ToString(ITR6.ScheduleEI.GrossAgriRecpt);
                txtExpenditureIncome.Text = Conversions.ToString(ITR6.ScheduleEI.ExpIncAgri);
                txtUnabsorbedAgriIncome.Text = Conversions.ToString(ITR6.ScheduleEI.UnabAgriLossPrev8);
                txtNetAgriIncome.Text = Conversions.ToString(ITR6.ScheduleEI.NetAgriIncOrOthrIncRule7);
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleEI.ExcNetAgriInc))
                {
                    foreach (var EIagri in ITR6.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                    {
                        // This is the same spare-row rule as the FSI heads: growth happens as soon
                        // as i reaches the last existing row.
                        if (i >= sprEIagri_Sheet1.RowCount - 1)
                        {
                            var sheet = sprEIagri_Sheet1;
                            sheet.RowCount += 1;
                        }

                        sprEIagri_Sheet1.Cells[i, 0].Text = EIagri.NameOfDistrict;
                        sprEIagri_Sheet1.Cells[i, 1].Text = Conversions.ToString(EIagri.PinCode);
                        sprEIagri_Sheet1.Cells[i, 2].Text = Conversions.ToString(EIagri.MeasurementOfLand);
                        // The two flags are set through Value rather than Text, so the cells hold
                        // them as given.
                        sprEIagri_Sheet1.Cells[i, 3].Value = EIagri.AgriLandOwnedFlag;
                        sprEIagri_Sheet1.Cells[i, 4].Value = EIagri.AgriLandIrrigatedFlag;
                        i += 1;
                    }
                }
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleEI.OthersInc))
                {
                    // A dividend row is written only when the name matches Dividend exactly, case
                    // included. It then takes row 0, and the detail rows below start at row 1;
                    // otherwise the details start at row 0.
                    if (Operators.CompareString(ITR6.ScheduleEI.OthersInc.NatureofDescDivName, "Dividend", false) == 0)
                    {
                        if (i >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                        {
                            var sheet = sprOtherExemptDetails_Sheet1;
                            sheet.RowCount += 1;
                        }

                        sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = ITR6.ScheduleEI.OthersInc.NatureofDescDivName;
                        sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleEI.OthersInc.OthDividendAmt);
                        i += 1;
                    }

                    if (!Information.IsNothing(ITR6.ScheduleEI.OthersInc.OthersIncDtls))
                    {
                        foreach (var EIOther in ITR6.ScheduleEI.OthersInc.OthersIncDtls)
                        {
                            if (i >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                            {
                                var sheet = sprOtherExemptDetails_Sheet1;
                                sheet.RowCount += 1;
                            }

                            sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = EIOther.NatureExempt;
                            sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = EIOther.OthNatOfInc;
                            sprOtherExemptDetails_Sheet1.Cells[i, 2].Text = Conversions.ToString(EIOther.OthAmount);
                            sprOtherExemptDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(EIOther.AcknowledgementNum);
                            sprOtherExemptDetails_Sheet1.Cells[i, 4].Value = EIOther.FormFiled;
                            // Column 5 is written only when the value parses as a date, and it
                            // keeps its earlier content otherwise. The pattern pads the day and
                            // month to two digits and puts the day first.
                            if (Information.IsDate(EIOther.DateofFormFiled))
                            {
                                sprOtherExemptDetails_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(EIOther.DateofFormFiled), "dd/MM/yyyy");
                            }

                            i += 1;
                        }
                    }
                }

                // This total is copied whenever ScheduleEI exists, whether or not OthersInc was
                // present.
                txtOtherExemptIncome.Text = Conversions.ToString(ITR6.ScheduleEI.Others);
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleEI.IncNotChrgblAsPerDTAA))
                {
                    foreach (var IncChargable in ITR6.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                    {
                        if (i >= sprEmtDTAA_Sheet1.RowCount - 1)
                        {
                            var sheet = sprEmtDTAA_Sheet1;
                            sheet.RowCount += 1;
                        }

                        sprEmtDTAA_Sheet1.Cells[i, 0].Text = Conversions.ToString(IncChargable.AmountOfIncome);
                        sprEmtDTAA_Sheet1.Cells[i, 1].Text = IncChargable.NatureOfIncome;
                        sprEmtDTAA_Sheet1.Cells[i, 2].Text = IncChargable.CountryName;
                        sprEmtDTAA_Sheet1.Cells[i, 3].Text = IncChargable.CountryCodeExcludingIndia;
                        sprEmtDTAA_Sheet1.Cells[i, 4].Text = IncChargable.ArticleOfDTAA;
                        sprEmtDTAA_Sheet1.Cells[i, 5].Value = IncChargable.HeadOfIncome;
                        sprEmtDTAA_Sheet1.Cells[i, 6].Value = IncChargable.TRCFlag;
                        i += 1;
                    }

                    // The handler and the two totals below run only when IncNotChrgblAsPerDTAA is
                    // present, so without it those text boxes keep their earlier values.
                    sprEmtDTAA_Change(null, null);
                    txtExemptPass.Text = Conversions.ToString(ITR6.ScheduleEI.PassThrIncNotChrgblTax);
                    txtISchEITotal.Text = Conversions.ToString(ITR6.ScheduleEI.TotalExemptInc);
                }
            }

            if (!Information.IsNothing(ITR6.ScheduleIF))
            {
                txtTotalAmtOfShare.Text = Conversions.ToString(ITR6.ScheduleIF.TotalProfitShareAmt);
                txtCapitalBalance.Text = Conversions.ToString(ITR6.ScheduleIF.TotalFirmCapBalOn31Mar);
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleIF.PartnerFirmDetails))
                {
                    foreach (var IfDetail in ITR6.ScheduleIF.PartnerFirmDetails)
                    {
                        // The grow test reads the list's Count, not i, so it adds one row per item
                        // until RowCount passes Count + 1. With Count 3 and RowCount 2, each of
                        // the three items adds a row, giving RowCount 5.
                        if (ITR6.ScheduleIF.PartnerFirmDetails.Count >= sprSchIFPartenerDetail_Sheet1.RowCount - 1)
                        {
                            var sheet = sprSchIFPartenerDetail_Sheet1;
                            sheet.RowCount += 1;
                        }

                        sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text = IfDetail.FirmName;
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 1].Text = IfDetail.FirmPAN;
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text = IfDetail.IsLiableToAudit;
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 3].Text = IfDetail.Sec92EFirmFlag;
                        // Val reads the leading number of the percentage and the result is divided
                        // by 100, so a share of 25 is written as the text 0.25.
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(IfDetail.ProfitSharePercent) / 100.0);
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Text = Conversions.ToString(IfDetail.ProfitShareAmt);
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Text = Conversions.ToString(IfDetail.FirmCapBalOn31Mar);
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 7].Text = IfDetail.FirmType;
                        i += 1;
                    }
                }
            }
        }
    }
}
