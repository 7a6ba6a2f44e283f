/*
 * Builds the foreign-tax and foreign-asset sections of an ITR7 JSON object from the form's
 * spreadsheet grids and text boxes, writing into the object the caller passes by reference.
 * GenerateSchedule_TR1_FA fills ScheduleTR1 from one grid plus three totals and a Yes/No combo.
 * Then, if any of ten further grids holds data, it creates ScheduleFA and fills one list per
 * non-empty grid. Each grid row becomes one JSON item: text cells are copied or trimmed, amounts
 * are parsed with Val and rounded to whole numbers, dates are reformatted and Yes/No cells become
 * flags. The loop counter i is not declared in the method, so it is class-level state that every
 * loop resets to 0.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads only controls and writes only into members of ITR7; the reference itself is never
        /// reassigned. A section whose grids are empty is skipped entirely, so those members of
        /// ITR7 keep whatever values they held before the call.
        /// </summary>
        private void GenerateSchedule_TR1_FA(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            // NonEmptyRowCount gates the whole ScheduleTR1 section. With zero rows nothing is
            // created, not even the totals or the flag, even if the total text boxes hold values.
            if ((sprITR2SchdTR_Sheet1.NonEmptyRowCount != 0))
            {
                // ScheduleTR1 and its list are replaced with fresh objects each time this block
                // runs, so rows are never appended to a list left from an earlier call.
                ITR7.ScheduleTR1 = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTR1Json();
                ITR7.ScheduleTR1.ScheduleTR = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson>();
                // Rows are read by index from 0 to NonEmptyRowCount − 1, so data is taken from the
                // top of the grid: with a count of 3, rows 0, 1 and 2 are read. The counter i is
                // shared with the later loops, and each of them restarts it at 0.
                var loopTo = (sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo; i = i + 1)
                {
                    BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson ScheduleTR = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson();
                    // Country name and code come from the displayed text of columns 0 and 1,
                    // unchanged. Only the identification number in column 2 is trimmed.
                    ScheduleTR.CountryName = (string)(sprITR2SchdTR_Sheet1.Cells[i, 0].Text);
                    ScheduleTR.CountryCode = (string)(sprITR2SchdTR_Sheet1.Cells[i, 1].Text);
                    ScheduleTR.TaxIdentificationNo = Strings.Trim(sprITR2SchdTR_Sheet1.Cells[i, 2].Text);
                    // Amounts go through three steps. Val reads the leading number from the cell
                    // value and returns a double, ToString turns it back into text, and ToLong
                    // parses that text and rounds to a whole number, with halves going to the even
                    // neighbour. So 1250.6 becomes 1251, 1250.5 becomes 1250, and text that does
                    // not start with a number becomes 0. Val stops at the first character it does
                    // not accept, so "1,500" yields 1.
                    ScheduleTR.TaxPaidOutsideIndia = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 3].Value)));
                    ScheduleTR.TaxReliefOutsideIndia = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value)));
                    // Column 5 is sent as displayed text, with no trimming or mapping.
                    ScheduleTR.ReliefClaimedUsSection = (string)(sprITR2SchdTR_Sheet1.Cells[i, 5].Text);
                    // Each row is appended in grid order, so the order of the JSON list follows
                    // the row order.
                    ITR7.ScheduleTR1.ScheduleTR.Add(ScheduleTR);
                }

                // The three totals come from text boxes rather than the grid. Val parses the
                // leading number and Math.Round rounds it, halving to even by default, so "980.5"
                // gives 980 and an empty box gives 0.
                ITR7.ScheduleTR1.TotalTaxOutsideIndia = (long)Math.Round(Conversion.Val(txtTotTaxOnFSI.Text));
                ITR7.ScheduleTR1.TaxReliefOutsideIndiaDTAA = (long)Math.Round(Conversion.Val(txtTotIncDTAAppl.Text));
                ITR7.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA = (long)Math.Round(Conversion.Val(txtTotIncDTANotAppl.Text));

                // CompareString with false is a binary, case-sensitive comparison, so only the
                // exact text "Yes" selects the first branch. "yes", "YES" or an empty combo falls
                // to "NO".
                if ((Operators.CompareString(cboTR.Text, "Yes", false) == 0))
                {
                    ITR7.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
                    // The refund amount and assessment-year text are set only on the "Yes" path
                    // and stay unset on "NO". Unlike the other amounts, the refund text goes
                    // straight to ToLong without Val, so it must already be numeric. Empty or
                    // non-numeric text raises InvalidCastException, which ends the method with
                    // ScheduleTR1 already built and ScheduleFA untouched.
                    ITR7.ScheduleTR1.AmtTaxRefunded = Conversions.ToLong(txtTotalTaxRefund.Text);
                    ITR7.ScheduleTR1.AssmtYrTaxRelief = (string)(txtTaxReliefAY.Text);
                }

                else { ITR7.ScheduleTR1.TaxPaidOutsideIndFlg = "NO"; }
            }


            // The single | operators evaluate all ten counts before the test. ScheduleFA is
            // created only if at least one grid has a non-empty row; when all ten are empty,
            // ScheduleFA is left as it was. The blocks below do not depend on each other, so the
            // order of this condition does not matter.
            if (((sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0) | (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0) | (sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0) | (sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0) | (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0) | (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0) | (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0) | (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0) | (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0) | (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)))
            {
                // One new ScheduleFA holds every list below. Each list is created only when its
                // own grid has rows, so an empty grid leaves its list as the new object's
                // constructor set it.
                ITR7.ScheduleFA = new BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleFAJson();
                if ((sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0))
                {
                    // The first grid is checked again here because the outer test only says that
                    // some grid has rows.
                    ITR7.ScheduleFA.DetailsForiegnBank = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsForiegnBankJson>();
                    var loopTo1 = (sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo1; i = i + 1)
                    {
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsForiegnBankJson DetailsForiegnBank = new BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsForiegnBankJson();
                        // Column 0 may hold text with a hyphen, and only the part before the first
                        // hyphen is kept. "ABC-12" gives "ABC", while "ABC - 12" gives "ABC " with
                        // its trailing space, because the result is not trimmed. Text without a
                        // hyphen is copied whole. Every FA grid below repeats this rule on its
                        // country column.
                        if ((sprSchITR2FAA_Sheet1.Cells[i, 0].Text.Contains("-")))
                        {
                            DetailsForiegnBank.CountryName = (string)(sprSchITR2FAA_Sheet1.Cells[i, 0].Text.Split((char)'-')[((int)0)]);
                        }
                        else
                        {
                            DetailsForiegnBank.CountryName = (string)(sprSchITR2FAA_Sheet1.Cells[i, 0].Text);
                        }

                        DetailsForiegnBank.CountryCode = (string)(sprSchITR2FAA_Sheet1.Cells[i, 1].Text);
                        // Bank name and address are trimmed of surrounding spaces, while the zip
                        // code and account number are copied as displayed.
                        DetailsForiegnBank.Bankname = (string)(sprSchITR2FAA_Sheet1.Cells[i, 2].Text.Trim());
                        DetailsForiegnBank.AddressOfBank = (string)(sprSchITR2FAA_Sheet1.Cells[i, 3].Text.Trim());
                        DetailsForiegnBank.ZipCode = (string)(sprSchITR2FAA_Sheet1.Cells[i, 4].Text);
                        DetailsForiegnBank.ForeignAccountNumber = (string)(sprSchITR2FAA_Sheet1.Cells[i, 5].Text);
                        // OwnerStatus is taken from the cell's Value rather than its Text, so it
                        // carries the stored value, which need not match what the cell shows.
                        DetailsForiegnBank.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[i, 6].Value);
                        // IsDate checks the displayed text, and only text it accepts is converted
                        // and rewritten as a four-digit year, two-digit month and two-digit day
                        // joined by hyphens. Anything else, including an empty cell, is sent as an
                        // empty string. Both the check and the conversion read the text with the
                        // current culture, so the same text can parse differently under other
                        // regional settings.
                        if ((Information.IsDate(sprSchITR2FAA_Sheet1.Cells[i, 7].Text)))
                        {
                            DetailsForiegnBank.AccOpenDate = Conversions.ToDate(sprSchITR2FAA_Sheet1.Cells[i, 7].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DetailsForiegnBank.AccOpenDate = "";
                        }
                        // Balances and interest use Val, then Math.Round and a cast, instead of
                        // the ToString and ToLong path. Both paths round halves to even, so 99.5
                        // becomes 100 and 98.5 becomes 98 either way.
                        DetailsForiegnBank.PeakBalanceDuringYear = (long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i, 8].Value));
                        DetailsForiegnBank.ClosingBalance = (long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i, 9].Value));
                        DetailsForiegnBank.IntrstAccured = (long)Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[i, 10].Value));
                        ITR7.ScheduleFA.DetailsForiegnBank.Add(DetailsForiegnBank);
                    }
                }

                // The custodial-account grid keeps the same column positions as the bank grid for
                // columns 0 to 10 and adds column 11 for the nature of the amount.
                if ((sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0))
                {
                    ITR7.ScheduleFA.DtlsForeignCustodialAcc = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.DtlsForeignCustodialAccJson>();
                    var loopTo2 = (sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo2; i = i + 1)
                    {
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.DtlsForeignCustodialAccJson DtlsForeignCustodialAcc = new BriteRex.API21.ITR7_25MainJson.ITR7Json.DtlsForeignCustodialAccJson();
                        if ((sprSchITR2FA2_Sheet1.Cells[i, 0].Text.Contains("-")))
                        {
                            DtlsForeignCustodialAcc.CountryName = (string)(sprSchITR2FA2_Sheet1.Cells[i, 0].Text.Split((char)'-')[((int)0)]);
                        }
                        else
                        {
                            DtlsForeignCustodialAcc.CountryName = (string)(sprSchITR2FA2_Sheet1.Cells[i, 0].Text);
                        }

                        DtlsForeignCustodialAcc.CountryCode = (string)(sprSchITR2FA2_Sheet1.Cells[i, 1].Text);
                        DtlsForeignCustodialAcc.FinancialInstName = (string)(sprSchITR2FA2_Sheet1.Cells[i, 2].Text.Trim());
                        DtlsForeignCustodialAcc.FinancialInstAddress = (string)(sprSchITR2FA2_Sheet1.Cells[i, 3].Text.Trim());
                        DtlsForeignCustodialAcc.ZipCode = (string)(sprSchITR2FA2_Sheet1.Cells[i, 4].Text);
                        DtlsForeignCustodialAcc.AccountNumber = (string)(sprSchITR2FA2_Sheet1.Cells[i, 5].Text);
                        // Status and, further down, NatureOfAmount both come from cell Values, not
                        // displayed Text.
                        DtlsForeignCustodialAcc.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 6].Value);
                        if ((Information.IsDate(sprSchITR2FA2_Sheet1.Cells[i, 7].Text)))
                        {
                            DtlsForeignCustodialAcc.AccOpenDate = Conversions.ToDate(sprSchITR2FA2_Sheet1.Cells[i, 7].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DtlsForeignCustodialAcc.AccOpenDate = "";
                        }
                        DtlsForeignCustodialAcc.PeakBalanceDuringPeriod = (long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i, 8].Value));
                        DtlsForeignCustodialAcc.ClosingBalance = (long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i, 9].Value));
                        DtlsForeignCustodialAcc.GrossAmtPaidCredited = (long)Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[i, 10].Value));
                        DtlsForeignCustodialAcc.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 11].Value);
                        ITR7.ScheduleFA.DtlsForeignCustodialAcc.Add(DtlsForeignCustodialAcc);
                    }
                }

                // This grid puts the nature of entity in column 5 and the acquisition date in
                // column 6, one column earlier than the dates in the two grids above. Five amount
                // columns, 7 to 11, follow.
                if ((sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0))
                {
                    ITR7.ScheduleFA.DtlsForeignEquityDebtInterest = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson>();
                    var loopTo3 = (sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo3; i = i + 1)
                    {
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson DtlsForeignEquityDebtInterest = new BriteRex.API21.ITR7_25MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson();
                        if ((sprSchITR2FA3_Sheet1.Cells[i, 0].Text.Contains("-")))
                        {
                            DtlsForeignEquityDebtInterest.CountryName = (string)(sprSchITR2FA3_Sheet1.Cells[i, 0].Text.Split((char)'-')[((int)0)]);
                        }
                        else
                        {
                            DtlsForeignEquityDebtInterest.CountryName = (string)(sprSchITR2FA3_Sheet1.Cells[i, 0].Text);
                        }

                        DtlsForeignEquityDebtInterest.CountryCode = (string)(sprSchITR2FA3_Sheet1.Cells[i, 1].Text);
                        DtlsForeignEquityDebtInterest.NameOfEntity = (string)(sprSchITR2FA3_Sheet1.Cells[i, 2].Text.Trim());
                        DtlsForeignEquityDebtInterest.AddressOfEntity = (string)(sprSchITR2FA3_Sheet1.Cells[i, 3].Text.Trim());
                        DtlsForeignEquityDebtInterest.ZipCode = (string)(sprSchITR2FA3_Sheet1.Cells[i, 4].Text);
                        DtlsForeignEquityDebtInterest.NatureOfEntity = (string)(sprSchITR2FA3_Sheet1.Cells[i, 5].Text);
                        if ((Information.IsDate(sprSchITR2FA3_Sheet1.Cells[i, 6].Text)))
                        {
                            DtlsForeignEquityDebtInterest.InterestAcquiringDate = Conversions.ToDate(sprSchITR2FA3_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DtlsForeignEquityDebtInterest.InterestAcquiringDate = "";
                        }
                        // All five amounts go through Val and Math.Round, so a blank cell yields 0
                        // rather than raising an error.
                        DtlsForeignEquityDebtInterest.InitialValOfInvstmnt = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 7].Value));
                        DtlsForeignEquityDebtInterest.PeakBalanceDuringPeriod = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 8].Value));
                        DtlsForeignEquityDebtInterest.ClosingBalance = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 9].Value));
                        DtlsForeignEquityDebtInterest.TotGrossAmtPaidCredited = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 10].Value));
                        DtlsForeignEquityDebtInterest.TotGrossProceeds = (long)Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[i, 11].Value));
                        ITR7.ScheduleFA.DtlsForeignEquityDebtInterest.Add(DtlsForeignEquityDebtInterest);
                    }
                }

                // This grid has no account number or status columns: the contract date sits in
                // column 5, and only two amounts follow, in columns 6 and 7.
                if ((sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0))
                {
                    ITR7.ScheduleFA.DtlsForeignCashValueInsurance = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson>();
                    var loopTo4 = (sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo4; i = i + 1)
                    {
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson DtlsForeignCashValueInsurance = new BriteRex.API21.ITR7_25MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson();
                        if ((sprSchITR2FA4_Sheet1.Cells[i, 0].Text.Contains("-")))
                        {
                            DtlsForeignCashValueInsurance.CountryName = (string)(sprSchITR2FA4_Sheet1.Cells[i, 0].Text.Split((char)'-')[((int)0)]);
                        }
                        else
                        {
                            DtlsForeignCashValueInsurance.CountryName = (string)(sprSchITR2FA4_Sheet1.Cells[i, 0].Text);
                        }

                        DtlsForeignCashValueInsurance.CountryCode = (string)(sprSchITR2FA4_Sheet1.Cells[i, 1].Text);
                        DtlsForeignCashValueInsurance.FinancialInstName = (string)(sprSchITR2FA4_Sheet1.Cells[i, 2].Text.Trim());
                        DtlsForeignCashValueInsurance.FinancialInstAddress = (string)(sprSchITR2FA4_Sheet1.Cells[i, 3].Text.Trim());
                        DtlsForeignCashValueInsurance.ZipCode = (string)(sprSchITR2FA4_Sheet1.Cells[i, 4].Text);
                        if ((Information.IsDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text)))
                        {
                            DtlsForeignCashValueInsurance.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DtlsForeignCashValueInsurance.ContractDate = "";
                        }
                        DtlsForeignCashValueInsurance.CashValOrSurrenderVal = (long)Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[i, 6].Value));
                        DtlsForeignCashValueInsurance.TotGrossAmtPaidCredited = (long)Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[i, 7].Value));
                        ITR7.ScheduleFA.DtlsForeignCashValueInsurance.Add(DtlsForeignCashValueInsurance);
                    }
                }

                //Schedule/FA B
                if ((sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0))
                {
                    // From this grid on, the zip code is read from the highest column each grid
                    // uses rather than from column 4. That is column 13 here, 11 for the next two
                    // grids, then 12, 16 and 10.
                    ITR7.ScheduleFA.DetailsFinancialInterest = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsFinancialInterestJson>();
                    var loopTo5 = (sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo5; i = i + 1)
                    {
                        //Variable Declaration
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsFinancialInterestJson DetailsFinancialInterest = new BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsFinancialInterestJson();
                        if ((sprITR2SchFAB_Sheet1.Cells[i, 0].Text.Contains("-")))
                        {
                            DetailsFinancialInterest.CountryName = (string)(sprITR2SchFAB_Sheet1.Cells[i, 0].Text.Split((char)'-')[((int)0)]);
                        }
                        else
                        {
                            DetailsFinancialInterest.CountryName = (string)(sprITR2SchFAB_Sheet1.Cells[i, 0].Text);
                        }

                        DetailsFinancialInterest.CountryCode = (string)(sprITR2SchFAB_Sheet1.Cells[i, 1].Text);
                        DetailsFinancialInterest.ZipCode = (string)(sprITR2SchFAB_Sheet1.Cells[i, 13].Text);
                        // NatureOfEntity is assigned only when the cell text is non-empty. A blank
                        // cell leaves the property as the new object had it instead of setting an
                        // empty string.
                        if ((Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i, 2].Text, "", false) != 0))
                        {
                            DetailsFinancialInterest.NatureOfEntity = (string)(sprITR2SchFAB_Sheet1.Cells[i, 2].Text);
                        }
                        DetailsFinancialInterest.NameOfEntity = (string)(sprITR2SchFAB_Sheet1.Cells[i, 3].Text);
                        DetailsFinancialInterest.AddressOfEntity = (string)(sprITR2SchFAB_Sheet1.Cells[i, 4].Text);
                        // NatureOfInt and IncTaxSch come from cell Values, while NatureOfInc and
                        // IncTaxSchNo use trimmed Text.
                        DetailsFinancialInterest.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 5].Value);
                        if ((Information.IsDate(sprITR2SchFAB_Sheet1.Cells[i, 6].Text)))
                        {
                            DetailsFinancialInterest.DateHeld = Conversions.ToDate(sprITR2SchFAB_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DetailsFinancialInterest.DateHeld = "";
                        }
                        // These amounts use the Val, ToString and ToLong path, so 10.5 gives 10,
                        // 11.5 gives 12 and a blank cell gives 0.
                        DetailsFinancialInterest.TotalInvestment = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 7].Value)));
                        DetailsFinancialInterest.IncFromInt = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 8].Value)));
                        DetailsFinancialInterest.NatureOfInc = (string)(Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 9].Text));
                        DetailsFinancialInterest.IncTaxAmt = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAB_Sheet1.Cells[i, 10].Value)));
                        DetailsFinancialInterest.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 11].Value);
                        DetailsFinancialInterest.IncTaxSchNo = (string)(Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 12].Text));
                        ITR7.ScheduleFA.DetailsFinancialInterest.Add(DetailsFinancialInterest);
                    }
                }

                //Schedule/FA C
                if ((sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0))
                {
                    ITR7.ScheduleFA.DetailsImmovableProperty = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsImmovablePropertyJson>();
                    var loopTo6 = (sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo6; i = i + 1)
                    {
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsImmovablePropertyJson DetailsImmovableProperty = new BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsImmovablePropertyJson();
                        if ((sprITR2SchFAC_Sheet1.Cells[i, 0].Text.Contains("-")))
                        {
                            DetailsImmovableProperty.CountryName = (string)(sprITR2SchFAC_Sheet1.Cells[i, 0].Text.Split((char)'-')[((int)0)]);
                        }
                        else
                        {
                            DetailsImmovableProperty.CountryName = (string)(sprITR2SchFAC_Sheet1.Cells[i, 0].Text);
                        }

                        DetailsImmovableProperty.CountryCode = (string)(sprITR2SchFAC_Sheet1.Cells[i, 1].Text);
                        DetailsImmovableProperty.ZipCode = (string)(sprITR2SchFAC_Sheet1.Cells[i, 11].Text);
                        // As with NatureOfEntity above, a blank address cell leaves
                        // AddressOfProperty unassigned.
                        if ((Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i, 2].Text, "", false) != 0))
                        {
                            DetailsImmovableProperty.AddressOfProperty = (string)(sprITR2SchFAC_Sheet1.Cells[i, 2].Text);
                        }
                        // Ownership is copied from the cell's Value here. The next grid instead
                        // maps its ownership from displayed text.
                        DetailsImmovableProperty.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 3].Value);
                        if ((Information.IsDate(sprITR2SchFAC_Sheet1.Cells[i, 4].Text)))
                        {
                            DetailsImmovableProperty.DateOfAcq = Conversions.ToDate(sprITR2SchFAC_Sheet1.Cells[i, 4].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DetailsImmovableProperty.DateOfAcq = "";
                        }
                        DetailsImmovableProperty.TotalInvestment = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 5].Value)));
                        DetailsImmovableProperty.IncDrvProperty = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 6].Value)));
                        DetailsImmovableProperty.NatureOfInc = (string)(Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 7].Text));
                        DetailsImmovableProperty.IncTaxAmt = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAC_Sheet1.Cells[i, 8].Value)));
                        DetailsImmovableProperty.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 9].Value);
                        DetailsImmovableProperty.IncTaxSchNo = (string)(Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 10].Text));
                        ITR7.ScheduleFA.DetailsImmovableProperty.Add(DetailsImmovableProperty);
                    }
                }

                //Schedule/FA D
                if ((sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0))
                {
                    ITR7.ScheduleFA.DetailsOthAssets = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsOthAssetsJson>();
                    var loopTo7 = (sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo7; i = i + 1)
                    {
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsOthAssetsJson DetailsOthAssets = new BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsOthAssetsJson();
                        if ((sprITR2SchFAD_Sheet1.Cells[i, 0].Text.Contains("-")))
                        {
                            DetailsOthAssets.CountryName = (string)(sprITR2SchFAD_Sheet1.Cells[i, 0].Text.Split((char)'-')[((int)0)]);
                        }
                        else
                        {
                            DetailsOthAssets.CountryName = (string)(sprITR2SchFAD_Sheet1.Cells[i, 0].Text);
                        }

                        DetailsOthAssets.CountryCode = (string)(sprITR2SchFAD_Sheet1.Cells[i, 1].Text);
                        DetailsOthAssets.ZipCode = (string)(sprITR2SchFAD_Sheet1.Cells[i, 11].Text);
                        // NatureOfAsset is copied as displayed, without trimming.
                        DetailsOthAssets.NatureOfAsset = (string)(sprITR2SchFAD_Sheet1.Cells[i, 2].Text);
                        string ddl_Owner_i = (string)(sprITR2SchFAD_Sheet1.Cells[i, 3].Text);
                        // The displayed owner text is matched exactly and case-sensitively against
                        // three labels, and a match is replaced by a fixed code. The ?? "" turns
                        // null text into an empty string so it falls to default. Any other text,
                        // such as "direct", gives an empty Ownership.
                        switch (ddl_Owner_i ?? "")
                        {
                            case "Direct":
                                {
                                    DetailsOthAssets.Ownership = "DIRECT";
                                    break;
                                }

                            case "Beneficial owner":
                                {
                                    DetailsOthAssets.Ownership = "BENEFICIAL_OWNER";
                                    break;
                                }

                            case "Beneficiary":
                                {
                                    DetailsOthAssets.Ownership = "BENIFICIARY";
                                    break;
                                }

                            default:
                                {
                                    DetailsOthAssets.Ownership = "";
                                    break;
                                }
                        }

                        if ((Information.IsDate(sprITR2SchFAD_Sheet1.Cells[i, 4].Text)))
                        {
                            DetailsOthAssets.DateOfAcq = Conversions.ToDate(sprITR2SchFAD_Sheet1.Cells[i, 4].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DetailsOthAssets.DateOfAcq = "";
                        }
                        // Investment, derived income and tax amounts use Val first, so blank cells
                        // become 0.
                        DetailsOthAssets.TotalInvestment = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 5].Value)));
                        DetailsOthAssets.IncDrvAsset = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 6].Value)));
                        DetailsOthAssets.NatureOfInc = (string)(Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 7].Text));
                        DetailsOthAssets.IncTaxAmt = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAD_Sheet1.Cells[i, 8].Value)));
                        DetailsOthAssets.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i, 9].Value);
                        DetailsOthAssets.IncTaxSchNo = (string)(Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 10].Text));
                        ITR7.ScheduleFA.DetailsOthAssets.Add(DetailsOthAssets);
                    }
                }

                //Schedule/FA E
                if ((sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0))
                {
                    // In this grid the country sits at the end: the name is in column 10, the code
                    // in 11 and the zip in 12. Columns 0 to 3 hold the institution name, address,
                    // name in the account and account number, all trimmed.
                    ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson>();
                    var loopTo8 = (sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo8; i = i + 1)
                    {
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson DetailsOfAccntsHvngSigningAuth = new BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson();
                        // The hyphen split is applied to column 10 here, since that is where this
                        // grid keeps the country name.
                        if ((sprITR2SchFAE_Sheet1.Cells[i, 10].Text.Contains("-")))
                        {
                            DetailsOfAccntsHvngSigningAuth.CountryName = (string)(sprITR2SchFAE_Sheet1.Cells[i, 10].Text.Split((char)'-')[((int)0)]);
                        }
                        else
                        {
                            DetailsOfAccntsHvngSigningAuth.CountryName = (string)(sprITR2SchFAE_Sheet1.Cells[i, 10].Text);
                        }

                        DetailsOfAccntsHvngSigningAuth.CountryCode = (string)(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 11].Text));
                        DetailsOfAccntsHvngSigningAuth.ZipCode = (string)(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 12].Text));
                        DetailsOfAccntsHvngSigningAuth.NameOfInstitution = (string)(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 0].Text));
                        DetailsOfAccntsHvngSigningAuth.AddressOfInstitution = (string)(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 1].Text));
                        DetailsOfAccntsHvngSigningAuth.NameMentionedInAccnt = (string)(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 2].Text));
                        DetailsOfAccntsHvngSigningAuth.InstitutionAccountNumber = (string)(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 3].Text));
                        DetailsOfAccntsHvngSigningAuth.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 4].Value)));
                        // This comparison is case-sensitive, so only "Yes" sets the flag to "Y".
                        // Any other text, including "YES" or an empty cell, gives "N". The F and G
                        // grids below convert to upper case first and so accept any casing.
                        if ((Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[i, 5].Text, "Yes", false) == 0))
                        {
                            DetailsOfAccntsHvngSigningAuth.IncAccuredTaxFlag = "Y";
                        }
                        else
                        {
                            DetailsOfAccntsHvngSigningAuth.IncAccuredTaxFlag = "N";
                        }

                        // The accrued and offered amounts use Val, so blank cells become 0. The
                        // flag above does not gate them: a row flagged "N" still sends whatever
                        // numbers its cells hold.
                        DetailsOfAccntsHvngSigningAuth.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 6].Value)));
                        DetailsOfAccntsHvngSigningAuth.IncOfferedAmt = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAE_Sheet1.Cells[i, 7].Value)));
                        DetailsOfAccntsHvngSigningAuth.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i, 8].Value);
                        DetailsOfAccntsHvngSigningAuth.IncOfferedSchNo = (string)(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 9].Text));
                        ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(DetailsOfAccntsHvngSigningAuth);
                    }
                }

                //Schedule/FA F
                if ((sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0))
                {
                    // In the trust grid, columns 2 to 9 are four name-and-address pairs, each
                    // trimmed. The date is in column 10, the flag in 11, the amounts in 12 and 13,
                    // the schedule fields in 14 and 15, and the zip code in column 16.
                    ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson>();
                    var loopTo9 = (sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo9; i = i + 1)
                    {
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson DetailsOfTrustOutIndiaTrustee = new BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson();
                        if ((sprITR2SchFAF_Sheet1.Cells[i, 0].Text.Contains("-")))
                        {
                            DetailsOfTrustOutIndiaTrustee.CountryName = (string)(sprITR2SchFAF_Sheet1.Cells[i, 0].Text.Split((char)'-')[((int)0)]);
                        }
                        else
                        {
                            DetailsOfTrustOutIndiaTrustee.CountryName = (string)(sprITR2SchFAF_Sheet1.Cells[i, 0].Text);
                        }

                        DetailsOfTrustOutIndiaTrustee.CountryCode = (string)(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 1].Text));
                        DetailsOfTrustOutIndiaTrustee.ZipCode = (string)(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 16].Text));
                        DetailsOfTrustOutIndiaTrustee.NameOfTrust = (string)(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 2].Text));
                        DetailsOfTrustOutIndiaTrustee.AddressOfTrust = (string)(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 3].Text));
                        DetailsOfTrustOutIndiaTrustee.NameOfOtherTrustees = (string)(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 4].Text));
                        DetailsOfTrustOutIndiaTrustee.AddressOfOtherTrustees = (string)(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 5].Text));
                        DetailsOfTrustOutIndiaTrustee.NameOfSettlor = (string)(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 6].Text));
                        DetailsOfTrustOutIndiaTrustee.AddressOfSettlor = (string)(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 7].Text));
                        DetailsOfTrustOutIndiaTrustee.NameOfBeneficiaries = (string)(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 8].Text));
                        DetailsOfTrustOutIndiaTrustee.AddressOfBeneficiaries = (string)(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 9].Text));
                        if ((Information.IsDate(sprITR2SchFAF_Sheet1.Cells[i, 10].Text)))
                        {
                            DetailsOfTrustOutIndiaTrustee.DateHeld = Conversions.ToDate(sprITR2SchFAF_Sheet1.Cells[i, 10].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DetailsOfTrustOutIndiaTrustee.DateHeld = "";
                        }
                        // UCase makes this match case-insensitive: "yes", "Yes" and "YES" all give
                        // "Y", and anything else, including a blank cell, gives "N".
                        if ((Operators.CompareString(Strings.UCase(sprITR2SchFAF_Sheet1.Cells[i, 11].Text), "YES", false) == 0))
                        {
                            DetailsOfTrustOutIndiaTrustee.IncDrvTaxFlag = "Y";
                        }
                        else
                        {
                            DetailsOfTrustOutIndiaTrustee.IncDrvTaxFlag = "N";
                        }
                        // These amounts are read whatever the flag says, and blank cells become 0
                        // through Val.
                        DetailsOfTrustOutIndiaTrustee.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i, 12].Value)));
                        DetailsOfTrustOutIndiaTrustee.IncOfferedAmt = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAF_Sheet1.Cells[i, 13].Value)));
                        DetailsOfTrustOutIndiaTrustee.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i, 14].Value);
                        DetailsOfTrustOutIndiaTrustee.IncOfferedSchNo = (string)(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 15].Text));
                        ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(DetailsOfTrustOutIndiaTrustee);
                    }
                }

                //Schedule/FA G
                if ((sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0))
                {
                    // In the last grid, name and address are in columns 2 and 3, derived income in
                    // 4, its nature in 5, the flag in 6, the offered amount in 7, the schedule
                    // fields in 8 and 9, and the zip code in 10.
                    ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new List<BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson>();
                    var loopTo10 = (sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo10; i = i + 1)
                    {
                        BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson DetailsOfOthSourcesIncOutsideIndia = new BriteRex.API21.ITR7_25MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson();
                        if ((sprITR2SchFAG_Sheet1.Cells[i, 0].Text.Contains("-")))
                        {
                            DetailsOfOthSourcesIncOutsideIndia.CountryName = (string)(sprITR2SchFAG_Sheet1.Cells[i, 0].Text.Split((char)'-')[((int)0)]);
                        }
                        else
                        {
                            DetailsOfOthSourcesIncOutsideIndia.CountryName = (string)(sprITR2SchFAG_Sheet1.Cells[i, 0].Text);
                        }

                        DetailsOfOthSourcesIncOutsideIndia.CountryCode = (string)(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 1].Text));
                        DetailsOfOthSourcesIncOutsideIndia.ZipCode = (string)(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 10].Text));
                        DetailsOfOthSourcesIncOutsideIndia.NameOfPerson = (string)(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 2].Text));
                        DetailsOfOthSourcesIncOutsideIndia.AddressOfPerson = (string)(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 3].Text));
                        // IncDerived goes through Val and so tolerates a blank cell, unlike
                        // IncOfferedAmt below.
                        DetailsOfOthSourcesIncOutsideIndia.IncDerived = Conversions.ToLong(Conversions.ToString((object)Conversion.Val(sprITR2SchFAG_Sheet1.Cells[i, 4].Value)));
                        DetailsOfOthSourcesIncOutsideIndia.NatureOfInc = (string)(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 5].Text));
                        if ((Operators.CompareString(Strings.UCase(sprITR2SchFAG_Sheet1.Cells[i, 6].Text), "YES", false) == 0))
                        {
                            DetailsOfOthSourcesIncOutsideIndia.IncDrvTaxFlag = "Y";
                        }
                        else
                        {
                            DetailsOfOthSourcesIncOutsideIndia.IncDrvTaxFlag = "N";
                        }
                        // IncOfferedAmt is parsed from trimmed text by ToLong directly, without
                        // Val, so the cell must hold a number. A cell showing 1500.5 gives 1500,
                        // with halves rounding to even. An empty or non-numeric cell raises
                        // InvalidCastException, ending the method with earlier rows already added
                        // to this list.
                        DetailsOfOthSourcesIncOutsideIndia.IncOfferedAmt = Conversions.ToLong(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 7].Text));
                        DetailsOfOthSourcesIncOutsideIndia.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i, 8].Value);
                        DetailsOfOthSourcesIncOutsideIndia.IncOfferedSchNo = (string)(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 9].Text));
                        ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(DetailsOfOthSourcesIncOutsideIndia);
                    }
                }
            }
        }
    }
}
