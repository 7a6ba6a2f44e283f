/*
 * Copies parts of an already-parsed ITR6 return object into the grid sheets on this form.
 * ImportScheduleFA walks up to ten optional lists under ScheduleFA and writes each list into its
 * own sheet, one entry per row starting at row 0. ImportScheduleESR copies nine fixed groups of
 * amounts under ScheduleESR into a nine-row sheet. Both methods take the return by ref but only
 * read from it, and they write nothing except sheet cells. Neither clears a sheet first, so cells
 * and rows beyond those written keep whatever they held before the call.
 */
namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Does nothing when ScheduleFA is null. Otherwise each section runs alone: it resets the
        /// row counter, skips its list if the list is null, and for each entry fills one row of its
        /// sheet. A null or empty list leaves that sheet exactly as it was, and one section's list
        /// length never affects another section's rows.
        /// </summary>
        private void ImportScheduleFA(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Row index shared by all ten sections and set back to 0 before each one, so row
            // number equals the entry's position in its list.
            short i;
            if (!(ITR6.ScheduleFA == null))
            {
                i = 0;
                // A null list is skipped rather than treated as empty, which avoids enumerating
                // null; the sheet keeps its previous contents in either case.
                if (ITR6.ScheduleFA.DetailsForiegnBank is not null)
                {
                    foreach (var forero in ITR6.ScheduleFA.DetailsForiegnBank)
                    {
                        // Grows the sheet so one spare row always stays after the last written
                        // row. Example: with RowCount 3, entries at i = 0 and 1 fit; at i = 2 the
                        // test 2 >= 2 raises RowCount to 4, and at i = 3 it raises it to 5. After
                        // n entries the sheet has at least n + 1 rows.
                        if (i >= (sprSchITR2FAA_Sheet1.RowCount - 1))
                            sprSchITR2FAA_Sheet1.RowCount += 1;
                        // Text cells get the string fields as they are, while Value cells get the
                        // field object itself, so the sheet's cell type decides how those values
                        // are shown.
                        sprSchITR2FAA_Sheet1.Cells[i, 0].Text = forero.CountryName;
                        sprSchITR2FAA_Sheet1.Cells[i, 1].Text = forero.CountryCodeExcludingIndia;
                        sprSchITR2FAA_Sheet1.Cells[i, 2].Text = forero.Bankname;
                        sprSchITR2FAA_Sheet1.Cells[i, 3].Text = forero.AddressOfBank;
                        sprSchITR2FAA_Sheet1.Cells[i, 4].Text = forero.ZipCode;
                        sprSchITR2FAA_Sheet1.Cells[i, 5].Text = forero.ForeignAccountNumber;
                        sprSchITR2FAA_Sheet1.Cells[i, 6].Value = forero.OwnerStatus;
                        sprSchITR2FAA_Sheet1.Cells[i, 7].Text = forero.AccOpenDate;
                        sprSchITR2FAA_Sheet1.Cells[i, 8].Value = forero.PeakBalanceDuringYear;
                        sprSchITR2FAA_Sheet1.Cells[i, 9].Value = forero.ClosingBalance;
                        sprSchITR2FAA_Sheet1.Cells[i, 10].Value = forero.IntrstAccured;
                        // Moves to the next row only after every cell of this entry is written, so
                        // the growth check above always tests the row about to be filled.
                        i += 1;
                    }
                }

                // Custodial account entries go to their own sheet with twelve columns (0 to 11),
                // using the same growth rule and row numbering as the bank section.
                i = 0;
                if (ITR6.ScheduleFA.DtlsForeignCustodialAcc is not null)
                {
                    foreach (var forero in ITR6.ScheduleFA.DtlsForeignCustodialAcc)
                    {
                        if (i >= (sprSchITR2FA2_Sheet1.RowCount - 1))
                            sprSchITR2FA2_Sheet1.RowCount += 1;
                        sprSchITR2FA2_Sheet1.Cells[i, 0].Text = forero.CountryName;
                        sprSchITR2FA2_Sheet1.Cells[i, 1].Text = forero.CountryCodeExcludingIndia;
                        sprSchITR2FA2_Sheet1.Cells[i, 2].Text = forero.FinancialInstName;
                        sprSchITR2FA2_Sheet1.Cells[i, 3].Text = forero.FinancialInstAddress;
                        sprSchITR2FA2_Sheet1.Cells[i, 4].Text = forero.ZipCode;
                        sprSchITR2FA2_Sheet1.Cells[i, 5].Text = forero.AccountNumber;
                        sprSchITR2FA2_Sheet1.Cells[i, 6].Text = forero.Status;
                        sprSchITR2FA2_Sheet1.Cells[i, 7].Text = forero.AccOpenDate;
                        sprSchITR2FA2_Sheet1.Cells[i, 8].Value = forero.PeakBalanceDuringPeriod;
                        sprSchITR2FA2_Sheet1.Cells[i, 9].Value = forero.ClosingBalance;
                        sprSchITR2FA2_Sheet1.Cells[i, 10].Value = forero.GrossAmtPaidCredited;
                        // NatureOfAmount goes in through Value like the amounts before it, not
                        // through Text.
                        sprSchITR2FA2_Sheet1.Cells[i, 11].Value = forero.NatureOfAmount;
                        i += 1;
                    }
                }

                // Equity and debt interest entries fill columns 0 to 11 of their own sheet.
                i = 0;
                if (ITR6.ScheduleFA.DtlsForeignEquityDebtInterest is not null)
                {
                    foreach (var forero in ITR6.ScheduleFA.DtlsForeignEquityDebtInterest)
                    {
                        if (i >= (sprSchITR2FA3_Sheet1.RowCount - 1))
                            sprSchITR2FA3_Sheet1.RowCount += 1;
                        sprSchITR2FA3_Sheet1.Cells[i, 0].Text = forero.CountryName;
                        sprSchITR2FA3_Sheet1.Cells[i, 1].Text = forero.CountryCodeExcludingIndia;
                        sprSchITR2FA3_Sheet1.Cells[i, 2].Text = forero.NameOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 3].Text = forero.AddressOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 4].Text = forero.ZipCode;
                        sprSchITR2FA3_Sheet1.Cells[i, 5].Text = forero.NatureOfEntity;
                        sprSchITR2FA3_Sheet1.Cells[i, 6].Text = forero.InterestAcquiringDate;
                        // The initial investment is turned into text with the Visual Basic
                        // runtime's conversion rules, while the peak, closing, paid and proceeds
                        // amounts that follow are stored through Value.
                        sprSchITR2FA3_Sheet1.Cells[i, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(forero.InitialValOfInvstmnt);
                        sprSchITR2FA3_Sheet1.Cells[i, 8].Value = forero.PeakBalanceDuringPeriod;
                        sprSchITR2FA3_Sheet1.Cells[i, 9].Value = forero.ClosingBalance;
                        sprSchITR2FA3_Sheet1.Cells[i, 10].Value = forero.TotGrossAmtPaidCredited;
                        sprSchITR2FA3_Sheet1.Cells[i, 11].Value = forero.TotGrossProceeds;
                        i += 1;
                    }
                }

                // Cash value insurance entries fill only columns 0 to 7 of their sheet.
                i = 0;
                if (ITR6.ScheduleFA.DtlsForeignCashValueInsurance is not null)
                {
                    foreach (var forero in ITR6.ScheduleFA.DtlsForeignCashValueInsurance)
                    {
                        if (i >= (sprSchITR2FA4_Sheet1.RowCount - 1))
                            sprSchITR2FA4_Sheet1.RowCount += 1;
                        sprSchITR2FA4_Sheet1.Cells[i, 0].Text = forero.CountryName;
                        sprSchITR2FA4_Sheet1.Cells[i, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(forero.GetHashCode());
                        sprSchITR2FA4_Sheet1.Cells[i, 2].Text = forero.FinancialInstName;
                        sprSchITR2FA4_Sheet1.Cells[i, 3].Text = forero.FinancialInstAddress;
                        sprSchITR2FA4_Sheet1.Cells[i, 4].Text = forero.ZipCode;
                        sprSchITR2FA4_Sheet1.Cells[i, 5].Text = forero.ContractDate;
                        // Both amounts in this section are turned into text with the Visual Basic
                        // conversion rather than stored through Value.
                        sprSchITR2FA4_Sheet1.Cells[i, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(forero.CashValOrSurrenderVal);
                        sprSchITR2FA4_Sheet1.Cells[i, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(forero.TotGrossAmtPaidCredited);
                        i += 1;
                    }
                }

                // In the financial interest sheet the columns are not filled in field order:
                // ZipCode goes to the last column, 13, even though it is written third.
                i = 0;
                if (ITR6.ScheduleFA.DetailsFinancialInterest is not null)
                {
                    foreach (var forero in ITR6.ScheduleFA.DetailsFinancialInterest)
                    {
                        if (i >= (sprITR2SchFAB_Sheet1.RowCount - 1))
                            sprITR2SchFAB_Sheet1.RowCount += 1;
                        sprITR2SchFAB_Sheet1.Cells[i, 0].Text = forero.CountryName;
                        sprITR2SchFAB_Sheet1.Cells[i, 1].Text = forero.CountryCodeExcludingIndia;
                        sprITR2SchFAB_Sheet1.Cells[i, 13].Text = forero.ZipCode;
                        sprITR2SchFAB_Sheet1.Cells[i, 2].Text = forero.NatureOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 3].Text = forero.NameOfEntity;
                        sprITR2SchFAB_Sheet1.Cells[i, 4].Text = forero.AddressOfEntity;
                        // NatureOfInt, NatureOfInc and IncTaxSch go in through Value, so what the
                        // cell shows depends on that column's cell type.
                        sprITR2SchFAB_Sheet1.Cells[i, 5].Value = forero.NatureOfInt;
                        sprITR2SchFAB_Sheet1.Cells[i, 6].Text = forero.DateHeld;
                        sprITR2SchFAB_Sheet1.Cells[i, 7].Value = forero.TotalInvestment;
                        sprITR2SchFAB_Sheet1.Cells[i, 8].Value = forero.IncFromInt;
                        sprITR2SchFAB_Sheet1.Cells[i, 9].Value = forero.NatureOfInc;
                        sprITR2SchFAB_Sheet1.Cells[i, 10].Value = forero.IncTaxAmt;
                        sprITR2SchFAB_Sheet1.Cells[i, 11].Value = forero.IncTaxSch;
                        sprITR2SchFAB_Sheet1.Cells[i, 12].Text = forero.IncTaxSchNo;
                        i += 1;
                    }
                }

                // In the immovable property sheet ZipCode sits in column 11, the last one, and
                // CountryCode is read here instead of CountryCodeExcludingIndia as in the other
                // sections.
                i = 0;
                if (ITR6.ScheduleFA.DetailsImmovableProperty is not null)
                {
                    foreach (var forero in ITR6.ScheduleFA.DetailsImmovableProperty)
                    {
                        if (i >= (sprITR2SchFAC_Sheet1.RowCount - 1))
                            sprITR2SchFAC_Sheet1.RowCount += 1;
                        sprITR2SchFAC_Sheet1.Cells[i, 0].Text = forero.CountryName;
                        sprITR2SchFAC_Sheet1.Cells[i, 1].Text = forero.CountryCode;
                        sprITR2SchFAC_Sheet1.Cells[i, 11].Text = forero.ZipCode;
                        sprITR2SchFAC_Sheet1.Cells[i, 2].Text = forero.AddressOfProperty;
                        sprITR2SchFAC_Sheet1.Cells[i, 3].Value = forero.Ownership;
                        // The acquisition date is parsed with Conversions.ToDate and written back
                        // as day/month/year text. Example: a value that parses to 5 March 2020
                        // shows as 05/03/2020. A string that ToDate cannot read as a date makes it
                        // throw, which ends the method before any later section is filled.
                        sprITR2SchFAC_Sheet1.Cells[i, 4].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(forero.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAC_Sheet1.Cells[i, 5].Value = forero.TotalInvestment;
                        sprITR2SchFAC_Sheet1.Cells[i, 6].Value = forero.IncDrvProperty;
                        sprITR2SchFAC_Sheet1.Cells[i, 7].Text = forero.NatureOfInc;
                        sprITR2SchFAC_Sheet1.Cells[i, 8].Value = forero.IncTaxAmt;
                        sprITR2SchFAC_Sheet1.Cells[i, 9].Value = forero.IncTaxSch;
                        sprITR2SchFAC_Sheet1.Cells[i, 10].Text = forero.IncTaxSchNo;
                        i += 1;
                    }
                }

                // Other asset entries follow the immovable property layout: ZipCode in column 11,
                // and the same date reformatting in column 4.
                i = 0;
                if (ITR6.ScheduleFA.DetailsOthAssets is not null)
                {
                    foreach (var forero in ITR6.ScheduleFA.DetailsOthAssets)
                    {
                        if (i >= (sprITR2SchFAD_Sheet1.RowCount - 1))
                            sprITR2SchFAD_Sheet1.RowCount += 1;
                        sprITR2SchFAD_Sheet1.Cells[i, 0].Text = forero.CountryName;
                        sprITR2SchFAD_Sheet1.Cells[i, 1].Text = forero.CountryCodeExcludingIndia;
                        sprITR2SchFAD_Sheet1.Cells[i, 11].Text = forero.ZipCode;
                        sprITR2SchFAD_Sheet1.Cells[i, 2].Text = forero.NatureOfAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 3].Value = forero.Ownership;
                        // Same dd/MM/yyyy reformatting as the property section, so an unreadable
                        // DateOfAcq stops the import here as well.
                        sprITR2SchFAD_Sheet1.Cells[i, 4].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(forero.DateOfAcq), "dd/MM/yyyy");
                        sprITR2SchFAD_Sheet1.Cells[i, 5].Value = forero.TotalInvestment;
                        sprITR2SchFAD_Sheet1.Cells[i, 6].Value = forero.IncDrvAsset;
                        sprITR2SchFAD_Sheet1.Cells[i, 7].Text = forero.NatureOfInc;
                        sprITR2SchFAD_Sheet1.Cells[i, 8].Value = forero.IncTaxAmt;
                        sprITR2SchFAD_Sheet1.Cells[i, 9].Value = forero.IncTaxSch;
                        sprITR2SchFAD_Sheet1.Cells[i, 10].Text = forero.IncTaxSchNo;
                        i += 1;
                    }
                }

                // In the signing-authority sheet the institution name and address come first, and
                // the country name, country code and ZipCode are placed at the end, in columns 10
                // to 12.
                i = 0;
                if (ITR6.ScheduleFA.DetailsOfAccntsHvngSigningAuth is not null)
                {
                    foreach (var forero in ITR6.ScheduleFA.DetailsOfAccntsHvngSigningAuth)
                    {
                        if (i >= (sprITR2SchFAE_Sheet1.RowCount - 1))
                            sprITR2SchFAE_Sheet1.RowCount += 1;
                        sprITR2SchFAE_Sheet1.Cells[i, 0].Text = forero.NameOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 1].Text = forero.AddressOfInstitution;
                        sprITR2SchFAE_Sheet1.Cells[i, 10].Text = forero.CountryName;
                        sprITR2SchFAE_Sheet1.Cells[i, 11].Text = forero.CountryCodeExcludingIndia;
                        sprITR2SchFAE_Sheet1.Cells[i, 12].Text = forero.ZipCode;
                        sprITR2SchFAE_Sheet1.Cells[i, 2].Text = forero.NameMentionedInAccnt;
                        sprITR2SchFAE_Sheet1.Cells[i, 3].Text = forero.InstitutionAccountNumber;
                        sprITR2SchFAE_Sheet1.Cells[i, 4].Value = forero.PeakBalanceOrInvestment;
                        // Null is mapped to an empty string before comparing, and only an exact
                        // "Y" gives "Yes". Every other value, including null, "N" and a lowercase
                        // "y", writes "No", so column 5 is always overwritten.
                        if ((forero.IncAccuredTaxFlag ?? "") == "Y")
                            sprITR2SchFAE_Sheet1.Cells[i, 5].Text = "Yes";
                        else
                            sprITR2SchFAE_Sheet1.Cells[i, 5].Text = "No";
                        // Both accrued and offered amounts are stored as text via the Visual Basic
                        // conversion.
                        sprITR2SchFAE_Sheet1.Cells[i, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(forero.IncAccuredInAcc);
                        sprITR2SchFAE_Sheet1.Cells[i, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(forero.IncOfferedAmt);
                        sprITR2SchFAE_Sheet1.Cells[i, 8].Value = forero.IncOfferedSch;
                        sprITR2SchFAE_Sheet1.Cells[i, 9].Text = forero.IncOfferedSchNo;
                        i += 1;
                    }
                }

                // The trust sheet uses seventeen columns; ZipCode goes to the last one, 16.
                i = 0;
                if (ITR6.ScheduleFA.DetailsOfTrustOutIndiaTrustee is not null)
                {
                    foreach (var forero in ITR6.ScheduleFA.DetailsOfTrustOutIndiaTrustee)
                    {
                        if (i >= (sprITR2SchFAF_Sheet1.RowCount - 1))
                            sprITR2SchFAF_Sheet1.RowCount += 1;
                        sprITR2SchFAF_Sheet1.Cells[i, 0].Text = forero.CountryName;
                        sprITR2SchFAF_Sheet1.Cells[i, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(forero.GetHashCode());
                        sprITR2SchFAF_Sheet1.Cells[i, 16].Text = forero.ZipCode;
                        sprITR2SchFAF_Sheet1.Cells[i, 2].Text = forero.NameOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 3].Text = forero.AddressOfTrust;
                        sprITR2SchFAF_Sheet1.Cells[i, 4].Text = forero.NameOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 5].Text = forero.AddressOfOtherTrustees;
                        sprITR2SchFAF_Sheet1.Cells[i, 6].Text = forero.NameOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 7].Text = forero.AddressOfSettlor;
                        sprITR2SchFAF_Sheet1.Cells[i, 8].Text = forero.NameOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 9].Text = forero.AddressOfBeneficiaries;
                        sprITR2SchFAF_Sheet1.Cells[i, 10].Text = forero.DateHeld;
                        // Unlike the signing-authority section, only "Y" and "N" are mapped here.
                        // Any other value, null included, writes nothing, so column 11 keeps
                        // whatever text that row already had.
                        if ((forero.IncDrvTaxFlag ?? "") == "Y")
                            sprITR2SchFAF_Sheet1.Cells[i, 11].Text = "Yes";
                        else if ((forero.IncDrvTaxFlag ?? "") == "N")
                            sprITR2SchFAF_Sheet1.Cells[i, 11].Text = "No";
                        // The income derived from the trust and the offered amount are stored as
                        // text via the Visual Basic conversion.
                        sprITR2SchFAF_Sheet1.Cells[i, 12].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(forero.IncDrvFromTrust);
                        sprITR2SchFAF_Sheet1.Cells[i, 13].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(forero.IncOfferedAmt);
                        sprITR2SchFAF_Sheet1.Cells[i, 14].Value = forero.IncOfferedSch;
                        sprITR2SchFAF_Sheet1.Cells[i, 15].Text = forero.IncOfferedSchNo;
                        i += 1;
                    }
                }

                // The other-sources sheet puts ZipCode in column 10, the last one, after the
                // offered schedule number.
                i = 0;
                if (ITR6.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia is not null)
                {
                    foreach (var forero in ITR6.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia)
                    {
                        if (i >= (sprITR2SchFAG_Sheet1.RowCount - 1))
                            sprITR2SchFAG_Sheet1.RowCount += 1;
                        sprITR2SchFAG_Sheet1.Cells[i, 0].Text = forero.CountryName;
                        sprITR2SchFAG_Sheet1.Cells[i, 1].Text = forero.CountryCodeExcludingIndia;
                        sprITR2SchFAG_Sheet1.Cells[i, 10].Text = forero.ZipCode;
                        sprITR2SchFAG_Sheet1.Cells[i, 2].Text = forero.NameOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 3].Text = forero.AddressOfPerson;
                        sprITR2SchFAG_Sheet1.Cells[i, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(forero.IncDerived);
                        sprITR2SchFAG_Sheet1.Cells[i, 5].Text = forero.NatureOfInc;
                        // Same two-way mapping as the trust section: values other than "Y" or "N"
                        // leave column 6 unchanged.
                        if ((forero.IncDrvTaxFlag ?? "") == "Y")
                            sprITR2SchFAG_Sheet1.Cells[i, 6].Text = "Yes";
                        else if ((forero.IncDrvTaxFlag ?? "") == "N")
                            sprITR2SchFAG_Sheet1.Cells[i, 6].Text = "No";
                        sprITR2SchFAG_Sheet1.Cells[i, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(forero.IncOfferedAmt);
                        sprITR2SchFAG_Sheet1.Cells[i, 8].Value = forero.IncOfferedSch;
                        sprITR2SchFAG_Sheet1.Cells[i, 9].Text = forero.IncOfferedSchNo;
                        i += 1;
                    }
                }
            }
        }

        /// <summary>
        /// Does nothing when ScheduleESR is null. Otherwise it writes a fixed 9 by 3 block, rows 0
        /// to 8 and columns 1 to 3, and never touches column 0 or the row count. It expects
        /// DeductionUs35 and all nine of its subsections, each with its DeductUs35 object, to be
        /// present; a missing one raises a null reference partway through, after the rows before it
        /// are already written.
        /// </summary>
        private void ImportScheduleESR(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (!(ITR6.ScheduleESR == null))
            {
                // Each row takes one subsection in a fixed order: 35_1_i, 35_1_ii, 35_1_iia,
                // 35_1_iii, 35_1_iv, 35_2AA, 35_2AB, 35_CCC and 35_CCD. Within a row, column 1 is
                // AmtDebPL, column 2 AmtUs35Allowable and column 3 ExcessAmtOverDebPL. No values
                // are calculated here, so the excess column shows the imported figure as it is and
                // is not worked out from the other two.
                sprDeduction35_Sheet1.Cells[0, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[0, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[0, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[1, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[1, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[1, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[2, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[2, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[2, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[3, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[3, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[3, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[4, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[4, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[4, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[5, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[5, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[5, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[6, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[6, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[6, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.ExcessAmtOverDebPL;
                // The last two rows map the CCC and CCD subsections with the same three-column
                // layout as the rows above.
                sprDeduction35_Sheet1.Cells[7, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[7, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[7, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.ExcessAmtOverDebPL;
                sprDeduction35_Sheet1.Cells[8, 1].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[8, 2].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[8, 3].Value = ITR6.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.ExcessAmtOverDebPL;
            }
        }
    }
}
