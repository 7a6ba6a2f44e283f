/*
 * Copies a parsed ITR6 return object into this form's spreadsheet sheets and text boxes, one
 * method per schedule group: foreign-source income and tax relief, GST turnover, FD receipts and
 * payments, exempt income, and partner-firm interests. Each method takes the root object by
 * reference, reads only from it, and returns without touching the UI for any schedule that is
 * null. List entries are written from row 0 downward, and a sheet gains one row at a time when the
 * write position nears its current row count. The FSI method counts rows with its own local short,
 * while the GST and EI/IF methods share the form-level counter i, resetting it before each list.
 * Several methods call a sheet's change handler directly once loading ends.
 */
using System.IO.Compression;
using System.Security.Cryptography;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Parsing;
using static BriteRex.API21.ITR6_25MainJson;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleEIJSon.ExcNetAgriIncJSon;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleFSIJson;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleIFJSon;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {



        /// <summary>
        /// Flattens Schedule FSI into sprITR2SchdFSI_Sheet1 and Schedule TR into
        /// sprITR2SchdTR_Sheet1, then fills the TR totals and the Yes/No combo. Each FSI detail can
        /// produce up to four rows, one per income head that is present, and every such row repeats
        /// the same country name, country code and tax identification number.
        /// </summary>
        private void ImportScheduleFSI(ref ITR6JSon ITR6)
        {
            // Shared write position for both sheets; it is reset to 0 before the TR sheet is
            // filled.
            short lRow = 0;
            string strCountry;


            string strCountryCode;


            string strTaxID;



            // When ScheduleFSI is null the FSI sheet is left unchanged and the method goes
            // straight on to the TR section.
            if (!(Information.IsNothing(ITR6.ScheduleFSI)))
            {
                // lRow advances once per written head, not once per detail, so a detail with all
                // four heads present takes four consecutive rows.
                foreach (var ScheduleFSIDtls_ in ITR6.ScheduleFSI.ScheduleFSIDtls)
                {
                    var scheduleFSIDtls = ScheduleFSIDtls_;
                    // The row-count check runs once per detail before any head is written, so a
                    // detail whose heads are all null can still add a row.
                    if (lRow >= sprITR2SchdFSI_Sheet1.RowCount)
                    {
                        var _with3 = sprITR2SchdFSI_Sheet1;
                        _with3.RowCount = _with3.RowCount + 1;
                    }

                    // Read once per detail so the same three values can be copied into each head
                    // row below.
                    strCountry = scheduleFSIDtls.CountryName;


                    strCountryCode = scheduleFSIDtls.CountryCodeExcludingIndia;


                    strTaxID = scheduleFSIDtls.TaxIdentificationNo;

                    // House-property row; written only when IncFromHP is non-null, and the head
                    // label goes in column 3.
                    if (!(Information.IsNothing(scheduleFSIDtls.IncFromHP)))
                    {
                        // Inside each head block the sheet grows when lRow reaches RowCount - 1,
                        // so a spare row stays below the last row written. Example: with RowCount
                        // 3 and lRow 2, the sheet grows to 4 before row 2 is filled.
                        if (lRow >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            var _with4 = sprITR2SchdFSI_Sheet1;
                            _with4.RowCount = _with4.RowCount + 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 0].Text = strCountry;

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 1].Text = strCountryCode;


                        sprITR2SchdFSI_Sheet1.Cells[lRow, 2].Text = strTaxID;


                        // Columns 4 to 7 hold income outside India, tax paid outside India, tax
                        // payable in India and relief in India. Column 8 takes the DTAA relief
                        // section text as it is.
                        sprITR2SchdFSI_Sheet1.Cells[lRow, 3].Text = "House Property";

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 4].Text = Conversions.ToString(scheduleFSIDtls.IncFromHP.IncFrmOutsideInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 5].Text = Conversions.ToString(scheduleFSIDtls.IncFromHP.TaxPaidOutsideInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 6].Text = Conversions.ToString(scheduleFSIDtls.IncFromHP.TaxPayableinInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 7].Text = Conversions.ToString(scheduleFSIDtls.IncFromHP.TaxReliefinInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 8].Text = scheduleFSIDtls.IncFromHP.DTAAReliefUs90or90A;

                        // Advances only after a row is actually written, so absent heads leave no
                        // gaps between rows.
                        lRow = (short)(lRow + 1);
                    }
                    // Business-or-profession row, filled with the same column layout as the
                    // house-property row.
                    if (!(Information.IsNothing(scheduleFSIDtls.IncFromBusiness)))
                    {
                        if (lRow >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            var _with5 = sprITR2SchdFSI_Sheet1;
                            _with5.RowCount = _with5.RowCount + 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 0].Text = strCountry;

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 1].Text = strCountryCode;


                        sprITR2SchdFSI_Sheet1.Cells[lRow, 2].Text = strTaxID;


                        sprITR2SchdFSI_Sheet1.Cells[lRow, 3].Text = "Business or Profession";

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 4].Text = Conversions.ToString(scheduleFSIDtls.IncFromBusiness.IncFrmOutsideInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 5].Text = Conversions.ToString(scheduleFSIDtls.IncFromBusiness.TaxPaidOutsideInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 6].Text = Conversions.ToString(scheduleFSIDtls.IncFromBusiness.TaxPayableinInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 7].Text = Conversions.ToString(scheduleFSIDtls.IncFromBusiness.TaxReliefinInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 8].Text = scheduleFSIDtls.IncFromBusiness.DTAAReliefUs90or90A;

                        lRow = (short)(lRow + 1);
                    }
                    // Capital-gain row, filled with the same column layout as the rows above.
                    if (!(Information.IsNothing(scheduleFSIDtls.IncCapGain)))
                    {
                        if (lRow >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            var _with6 = sprITR2SchdFSI_Sheet1;
                            _with6.RowCount = _with6.RowCount + 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 0].Text = strCountry;

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 1].Text = strCountryCode;


                        sprITR2SchdFSI_Sheet1.Cells[lRow, 2].Text = strTaxID;


                        sprITR2SchdFSI_Sheet1.Cells[lRow, 3].Text = "Capital Gain";

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 4].Text = Conversions.ToString(scheduleFSIDtls.IncCapGain.IncFrmOutsideInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 5].Text = Conversions.ToString(scheduleFSIDtls.IncCapGain.TaxPaidOutsideInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 6].Text = Conversions.ToString(scheduleFSIDtls.IncCapGain.TaxPayableinInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 7].Text = Conversions.ToString(scheduleFSIDtls.IncCapGain.TaxReliefinInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 8].Text = scheduleFSIDtls.IncCapGain.DTAAReliefUs90or90A;

                        lRow = (short)(lRow + 1);
                    }
                    // Other-sources row. It is the last of the four heads, so it always appears
                    // after any of the other heads from the same detail.
                    if (!(Information.IsNothing(scheduleFSIDtls.IncOthSrc)))
                    {
                        if (lRow >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            var _with7 = sprITR2SchdFSI_Sheet1;
                            _with7.RowCount = _with7.RowCount + 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 0].Text = strCountry;

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 1].Text = strCountryCode;


                        sprITR2SchdFSI_Sheet1.Cells[lRow, 2].Text = strTaxID;


                        sprITR2SchdFSI_Sheet1.Cells[lRow, 3].Text = "Other Sources";

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 4].Text = Conversions.ToString(scheduleFSIDtls.IncOthSrc.IncFrmOutsideInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 5].Text = Conversions.ToString(scheduleFSIDtls.IncOthSrc.TaxPaidOutsideInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 6].Text = Conversions.ToString(scheduleFSIDtls.IncOthSrc.TaxPayableinInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 7].Text = Conversions.ToString(scheduleFSIDtls.IncOthSrc.TaxReliefinInd);

                        sprITR2SchdFSI_Sheet1.Cells[lRow, 8].Text = scheduleFSIDtls.IncOthSrc.DTAAReliefUs90or90A;

                        lRow = (short)(lRow + 1);
                    }
                }

            }

            // The TR sheet is filled from its top row, separately from however many FSI rows were
            // written.
            lRow = 0;
            if (!(Information.IsNothing(ITR6.ScheduleTR1)))
            {
                if (!(Information.IsNothing(ITR6.ScheduleTR1.ScheduleTR)))
                {
                    // Skipped when the ScheduleTR list is null, but the totals below are still
                    // filled as long as ScheduleTR1 itself exists.
                    foreach (var ScheduleTR_ in ITR6.ScheduleTR1.ScheduleTR)
                    {
                        var ScheduleTR = ScheduleTR_;
                        // This check keeps no spare row, unlike the head blocks above. With
                        // RowCount 2, the third entry (lRow 2) first grows the sheet to 3.
                        if (lRow >= sprITR2SchdTR_Sheet1.RowCount)
                        {
                            var _with8 = sprITR2SchdTR_Sheet1;
                            _with8.RowCount = _with8.RowCount + 1;
                        }

                        sprITR2SchdTR_Sheet1.Cells[lRow, 0].Text = ScheduleTR.CountryName;

                        sprITR2SchdTR_Sheet1.Cells[lRow, 1].Text = ScheduleTR.CountryCodeExcludingIndia;


                        sprITR2SchdTR_Sheet1.Cells[lRow, 2].Text = ScheduleTR.TaxIdentificationNo;


                        // Columns 3 to 5 take tax paid outside India, tax relief outside India and
                        // the section under which relief is claimed.
                        sprITR2SchdTR_Sheet1.Cells[lRow, 3].Text = Conversions.ToString(ScheduleTR.TaxPaidOutsideIndia);

                        sprITR2SchdTR_Sheet1.Cells[lRow, 4].Text = Conversions.ToString(ScheduleTR.TaxReliefOutsideIndia);

                        sprITR2SchdTR_Sheet1.Cells[lRow, 5].Text = ScheduleTR.ReliefClaimedUsSection;

                        lRow = (short)(lRow + 1);
                    }

                }

                // Conversion.Val reads the leading numeric part of the value's text and gives 0
                // when there is none, so an absent total shows as "0".
                txtTotTaxOnFSI.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TotalTaxOutsideIndia));

                txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TotalTaxReliefOutsideIndia));

                txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TaxReliefOutsideIndiaDTAA));

                txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA));

                // A binary, case-sensitive comparison: only the exact flag "YES" selects "Yes".
                // Any other value, including "Yes" and a null, which CompareString treats as an
                // empty string, selects "No".
                if (Operators.CompareString(ITR6.ScheduleTR1.TaxPaidOutsideIndFlg, "YES", false) == 0)
                {
                    cboTR.Text = "Yes";
                }
                else
                {
                    cboTR.Text = "No";
                }

                // The refunded amount also goes through Val, so text that is not numeric shows as
                // "0". The assessment year on the next line is copied as plain text.
                txtTotalTaxRefund.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.AmtTaxRefunded));

                txtTaxReliefAY.Text = ITR6.ScheduleTR1.AssmtYrTaxRelief;
            }
            // Calls the TR sheet's change handler directly with null sender and arguments. This
            // happens even when ScheduleTR1 was null, so whatever that handler derives is run once
            // against the sheet as it now stands.
            sprITR2SchdTR_Change(null, null);
        }

        /// <summary>
        /// Writes one row per GSTIN entry into sprGST_Sheet1, putting the GSTIN text in column 0
        /// and the turnover amount in column 1.
        /// </summary>
        private void ImportScheduleGST(ref ITR6JSon ITR6)
        {
            // i is a form-level field rather than a local, so this reset matters: any earlier
            // method that used i leaves it at its last count.
            i = 0;
            if (!(Information.IsNothing(ITR6.ScheduleGST)))
            {
                foreach (var TurnoverGrsRcptForGSTIN_ in ITR6.ScheduleGST.TurnoverGrsRcptForGSTIN)
                {
                    var turnoverGrsRcptForGSTIN = TurnoverGrsRcptForGSTIN_;
                    // This method measures against NonEmptyRowCount rather than RowCount. Blank
                    // rows already in the sheet therefore do not stop it from adding another row
                    // while the loop writes past the filled ones.
                    if (i >= sprGST_Sheet1.NonEmptyRowCount - 1)
                    {
                        var _with9 = sprGST_Sheet1;
                        _with9.RowCount = _with9.RowCount + 1;
                    }

                    sprGST_Sheet1.Cells[i, 0].Text = turnoverGrsRcptForGSTIN.GSTINNo;



                    // The amount is assigned through Value, not Text, so the cell receives the
                    // object as it is instead of a string conversion.
                    sprGST_Sheet1.Cells[i, 1].Value = turnoverGrsRcptForGSTIN.AmtTurnGrossRcptGSTIN;
                    i += 1;
                }
            }
            // Runs the GST sheet's change handler once after loading, also when ScheduleGST was
            // null.
            sprGST_Change(null, null);
        }

        /// <summary>
        /// Copies Schedule FD's four capital and revenue totals into their text boxes. Nothing
        /// changes when ScheduleFD is null.
        /// </summary>
        private void ImportScheduleFD(ref ITR6JSon ITR6)
        {
            if (!(Information.IsNothing(ITR6.ScheduleFD)))
            {
                txtCapitalPayments.Text = Conversions.ToString(ITR6.ScheduleFD.PaymntMadeOnCapitalAcc);

                txtRevenuePayments.Text = Conversions.ToString(ITR6.ScheduleFD.PaymntMadeOnRevenueAcc);

                txtCapitalReceipts.Text = Conversions.ToString(ITR6.ScheduleFD.ReceiptsOnCapitalAcc);

                txtRevenueReceipts.Text = Conversions.ToString(ITR6.ScheduleFD.ReceiptsOnRevenueAcc);
            }

        }

        /// <summary>
        /// Loads Schedule EI into its text boxes and three sheets (agricultural land, other exempt
        /// income and DTAA-exempt income), then loads Schedule IF into the partner-firm sheet. Each
        /// list restarts the shared counter i at 0.
        /// </summary>
        private void ImportScheduleEI_IF(ref ITR6JSon ITR6)
        {
            if (!(Information.IsNothing(ITR6.ScheduleEI)))
            {
                txtInterestExmptIncome.Text = Conversions.ToString(ITR6.ScheduleEI.InterestInc);

                txtGrossAgri.Text = Conversions.ToString(ITR6.ScheduleEI.GrossAgriRecpt);

                txtExpenditureIncome.Text = Conversions.ToString(ITR6.ScheduleEI.ExpIncAgri);

                txtUnabsorbedAgriIncome.Text = Conversions.ToString(ITR6.ScheduleEI.UnabAgriLossPrev8);

                txtNetAgriIncome.Text = Conversions.ToString(ITR6.ScheduleEI.NetAgriIncOrOthrIncRule7);

                // The agricultural-land sheet is filled from row 0. It keeps a spare row using the
                // same RowCount - 1 check as the FSI head blocks.
                i = 0;
                if (!(Information.IsNothing(ITR6.ScheduleEI.ExcNetAgriInc)))
                {
                    foreach (var excNetAgriIncDtls_ in ITR6.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                    {
                        var excNetAgriIncDtls = excNetAgriIncDtls_;
                        // Example: with RowCount 2, the second entry (i = 1) grows the sheet to 3
                        // before row 1 is written.
                        if (i >= sprEIagri_Sheet1.RowCount - 1)
                        {
                            var _with10 = sprEIagri_Sheet1;
                            _with10.RowCount = _with10.RowCount + 1;
                        }

                        sprEIagri_Sheet1.Cells[i, 0].Text = excNetAgriIncDtls.NameOfDistrict;

                        sprEIagri_Sheet1.Cells[i, 1].Text = Conversions.ToString(excNetAgriIncDtls.PinCode);

                        sprEIagri_Sheet1.Cells[i, 2].Text = Conversions.ToString(excNetAgriIncDtls.MeasurementOfLand);




                        // The owned and irrigated flags are assigned through Value, not Text, so
                        // each cell receives the flag object as it is.
                        sprEIagri_Sheet1.Cells[i, 3].Value = excNetAgriIncDtls.AgriLandOwnedFlag;




                        sprEIagri_Sheet1.Cells[i, 4].Value = excNetAgriIncDtls.AgriLandIrrigatedFlag;
                        i += 1;
                    }

                }

                // The dividend row and the other detail rows share one counter, so the detail rows
                // continue directly below the dividend row when it is written.
                i = 0;
                if (!(Information.IsNothing(ITR6.ScheduleEI.OthersInc)))
                {
                    #region Divdend income information
                    // A binary, case-sensitive match, so only the exact text "Dividend" creates
                    // the leading row. In that row the name goes in column 0 and the amount goes
                    // in column 1.
                    if (Operators.CompareString(ITR6.ScheduleEI.OthersInc.NatureofDescDivName, "Dividend", false) == 0)
                    {
                        if (i >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                        {
                            var _with13 = sprOtherExemptDetails_Sheet1;
                            _with13.RowCount = _with13.RowCount + 1;
                        }

                        // The dividend row fills only columns 0 and 1. The detail rows below use
                        // column 1 for the nature-of-income text and column 2 for the amount.
                        sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = ITR6.ScheduleEI.OthersInc.NatureofDescDivName;

                        sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleEI.OthersInc.OthDividendAmt);
                        i += 1;
                    }
                    #endregion
                    // Checked separately, so a dividend row can be written even when the detail
                    // list is null.
                    if (!(Information.IsNothing(ITR6.ScheduleEI.OthersInc.OthersIncDtls)))
                    {
                        foreach (var OthersIncDtls_ in ITR6.ScheduleEI.OthersInc.OthersIncDtls)
                        {
                            var othersIncDtls = OthersIncDtls_;
                            // Example: after a dividend row, i is 1, and a RowCount of 2 grows the
                            // sheet to 3 before the first detail row is written.
                            if (i >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                            {
                                var _with14 = sprOtherExemptDetails_Sheet1;
                                _with14.RowCount = _with14.RowCount + 1;
                            }

                            sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = othersIncDtls.NatureExempt;

                            sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = othersIncDtls.OthNatOfInc;

                            sprOtherExemptDetails_Sheet1.Cells[i, 2].Text = Conversions.ToString(othersIncDtls.OthAmount);


                            sprOtherExemptDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(othersIncDtls.AcknowledgementNum);

                            sprOtherExemptDetails_Sheet1.Cells[i, 4].Value = othersIncDtls.FormFiled;


                            // The filing date is written as dd/MM/yyyy only when IsDate accepts
                            // it. Otherwise column 5 keeps whatever text the cell already held.
                            if (Information.IsDate(othersIncDtls.DateofFormFiled))
                            {
                                sprOtherExemptDetails_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(othersIncDtls.DateofFormFiled), "dd/MM/yyyy");
                            }
                            i += 1;
                        }

                    }
                }

                // Assigned whenever ScheduleEI exists, whether or not OthersInc was present.
                txtOtherExemptIncome.Text = Conversions.ToString(ITR6.ScheduleEI.Others);

                // The DTAA sheet starts again from row 0, independently of the other-exempt sheet.
                i = 0;
                if (!(Information.IsNothing(ITR6.ScheduleEI.IncNotChrgblAsPerDTAA)))
                {
                    foreach (var IncNotChrgblAsPerDTAADtls_ in ITR6.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                    {
                        var IncNotChrgblAsPerDTAADtls = IncNotChrgblAsPerDTAADtls_;
                        if (i >= sprEmtDTAA_Sheet1.RowCount - 1)
                        {
                            var _with15 = sprEmtDTAA_Sheet1;
                            _with15.RowCount = _with15.RowCount + 1;
                        }

                        sprEmtDTAA_Sheet1.Cells[i, 0].Text = Conversions.ToString(IncNotChrgblAsPerDTAADtls.AmountOfIncome);

                        sprEmtDTAA_Sheet1.Cells[i, 1].Text = IncNotChrgblAsPerDTAADtls.NatureOfIncome;

                        sprEmtDTAA_Sheet1.Cells[i, 2].Text = IncNotChrgblAsPerDTAADtls.CountryName;

                        sprEmtDTAA_Sheet1.Cells[i, 3].Text = IncNotChrgblAsPerDTAADtls.CountryCodeExcludingIndia;

                        sprEmtDTAA_Sheet1.Cells[i, 4].Text = IncNotChrgblAsPerDTAADtls.ArticleOfDTAA;


                        sprEmtDTAA_Sheet1.Cells[i, 5].Value = IncNotChrgblAsPerDTAADtls.HeadOfIncome;




                        sprEmtDTAA_Sheet1.Cells[i, 6].Value = IncNotChrgblAsPerDTAADtls.TRCFlag;
                        i += 1;
                    }

                    // The DTAA change handler and the two text boxes after it sit inside this
                    // block. When IncNotChrgblAsPerDTAA is null, the pass-through and total
                    // exempt-income boxes keep their previous text.
                    sprEmtDTAA_Change(null, null);

                    // The pass-through exempt income and the schedule's total exempt income are
                    // copied as given, with no recalculation here.
                    txtExemptPass.Text = Conversions.ToString(ITR6.ScheduleEI.PassThrIncNotChrgblTax);

                    txtISchEITotal.Text = Conversions.ToString(ITR6.ScheduleEI.TotalExemptInc);
                }
            }

            #region schedule if
            // Schedule IF fills two summary boxes and the partner-firm sheet. It is checked
            // separately from ScheduleEI.
            if (!(Information.IsNothing(ITR6.ScheduleIF)))
            {
                txtTotalAmtOfShare.Text = Conversions.ToString(ITR6.ScheduleIF.TotalProfitShareAmt);

                txtCapitalBalance.Text = Conversions.ToString(ITR6.ScheduleIF.TotalFirmCapBalOn31Mar);

                // i is reset here so the partner rows start at 0 even after the EI lists moved it.
                i = 0;
                if (!(Information.IsNothing(ITR6.ScheduleIF.PartnerFirmDetails)))
                {
                    foreach (var PartnerFirmDetails_ in ITR6.ScheduleIF.PartnerFirmDetails)
                    {
                        var partnerFirmDetails = PartnerFirmDetails_;
                        // This compares the list's total Count, not the position i, so the sheet
                        // grows on every pass while Count stays at or above RowCount - 1. Example:
                        // Count 5 with RowCount 3 grows the sheet on passes one to four and ends
                        // at RowCount 7, with rows 0 to 4 written.
                        if (ITR6.ScheduleIF.PartnerFirmDetails.Count >= sprSchIFPartenerDetail_Sheet1.RowCount - 1)
                        {
                            var _with16 = sprSchIFPartenerDetail_Sheet1;
                            _with16.RowCount = _with16.RowCount + 1;
                        }

                        sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text = partnerFirmDetails.FirmName;

                        sprSchIFPartenerDetail_Sheet1.Cells[i, 1].Text = partnerFirmDetails.FirmPAN;

                        sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text = partnerFirmDetails.IsLiableToAudit;

                        sprSchIFPartenerDetail_Sheet1.Cells[i, 3].Text = partnerFirmDetails.Sec92EFirmFlag;

                        // Val reads the leading number in the percentage text and the result is
                        // divided by 100. Example: "25" is written as "0.25", and text with no
                        // leading number gives "0".
                        sprSchIFPartenerDetail_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(partnerFirmDetails.ProfitSharePercent) / 100.0d);

                        sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Text = Conversions.ToString(partnerFirmDetails.ProfitShareAmt);

                        sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Text = Conversions.ToString(partnerFirmDetails.FirmCapBalOn31Mar);

                        sprSchIFPartenerDetail_Sheet1.Cells[i, 7].Text = partnerFirmDetails.FirmType;
                        i += 1;
                    }

                }
            }
            #endregion schedule if

        }
    }
}
