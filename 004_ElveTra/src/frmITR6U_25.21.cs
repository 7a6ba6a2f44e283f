/*
 * Copies a parsed ITR6 JSON return into the form's spreadsheet grids and text boxes.
 * ImportScheduleHP fills one column per house property, and also list rows for co-owners, tenants
 * and home-loan interest. ImportBBS_TPSA fills buy-back rows with their tax-payment detail rows,
 * then the TPSA totals and payment rows. ImportSchedule115TD fills the 115TD text boxes and
 * deposit rows. The methods share the form-level counter i, which each resets to zero, so they
 * must run one after another and not interleaved. Grids grow a row at a time as the counters reach
 * the end, and change handlers are invoked after filling so dependent cells can be recalculated.
 */
using System;
using System.Security.Cryptography;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using static System.Windows.Forms.VisualStyles.VisualStyleElement;
using static System.Windows.Forms.VisualStyles.VisualStyleElement.Button;
using Syncfusion.DocIO.DLS;
using BriteRex.API21;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon;
using static System.Windows.Forms.VisualStyles.VisualStyleElement.TrackBar;
using Microsoft.VisualBasic.ApplicationServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        #region Import JSON

        /// <summary>
        /// Property n of the JSON goes into column n (i + 1), leaving column 0 alone. The co-owner,
        /// tenant and loan lists are each appended across all properties rather than restarted per
        /// property.
        /// </summary>
        private void ImportScheduleHP(ref ITR6JSon ITR6)
        {
            // j indexes co-owner rows, k tenant rows and m loan-interest rows. None of them is
            // reset between properties, so the rows of property 2 follow directly after those of
            // property 1.
            int j = 0;
            int k = 0;
            int m = 0;
            // i is the form field shared with the other import methods; here it counts properties
            // and selects the column (i + 1).
            i = 0;
            if (!Information.IsNothing(ITR6.ScheduleHP))
            {
                if (!Information.IsNothing(ITR6.ScheduleHP.PropertyDetails))
                {
                    foreach (ScheduleHPJSon.PropertyDetailsJSon HPDetailsJson in ITR6.ScheduleHP.PropertyDetails)
                    {
                        // HPAdvanceNext is called before the write once i reaches the last column
                        // index. For example, with ColumnCount 3 and i = 2, the test 2 >= 2 fires
                        // before column 3 is written.
                        if (i >= sprHouseProperty_Sheet1.ColumnCount - 1)
                        {
                            HPAdvanceNext();
                        }

                        // The JSON serial number is written into every tenant row of this property
                        // (column 0 of the tenant sheet).
                        short ScheduleHPSno = (short)HPDetailsJson.HPSNo;
                        sprHouseProperty_Sheet1.Cells[0, i + 1].Text = HPDetailsJson.AddressDetailWithZipCode.AddrDetail;
                        sprHouseProperty_Sheet1.Cells[1, i + 1].Text = HPDetailsJson.AddressDetailWithZipCode.CityOrTownOrDistrict;
                        // The state code is passed through TPITRMod1.DecodeState before display
                        // instead of being shown raw.
                        sprHouseProperty_Sheet1.Cells[2, i + 1].Text = TPITRMod1.DecodeState(HPDetailsJson.AddressDetailWithZipCode.StateCode);
                        sprHouseProperty_Sheet1.Cells[3, i + 1].Text = Conversions.ToString(HPDetailsJson.AddressDetailWithZipCode.PinCode);
                        sprHouseProperty_Sheet1.Cells[20, i + 1].Value = HPDetailsJson.PropertyOwner;
                        // The comparison is case-sensitive (false), so only an exact "YES" ticks
                        // the co-owned box. "Yes", "NO" or a null flag all store false.
                        if ((Operators.CompareString(HPDetailsJson.PropCoOwnedFlg, "YES", false) == 0))
                        {
                            sprHouseProperty_Sheet1.Cells[4, i + 1].Value = true;
                        }
                        else
                        {
                            sprHouseProperty_Sheet1.Cells[4, i + 1].Value = false;
                        }
                        // The percentage is stored as a fraction, so 50 becomes 0.5. Val yields 0
                        // for text that does not begin with a number.
                        sprHouseProperty_Sheet1.Cells[5, i + 1].Value = Conversion.Val(HPDetailsJson.AssessePercentShareProp) / 100;
                        if (!Information.IsNothing(HPDetailsJson.CoOwners))
                        {
                            foreach (ScheduleHPJSon.PropertyDetailsJSon.CoOwnersJson Co_Owners_Json in HPDetailsJson.CoOwners)
                            {
                                // A row is added once j reaches the last row, so a spare row stays
                                // at the bottom. With RowCount 1, j = 0 satisfies 0 >= 0 and grows
                                // the sheet to 2 before row 0 is written.
                                if (j >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                                {
                                    sprITR2CoOwnerProp_Sheet1.RowCount++;
                                }
                                sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text = Conversions.ToString(Co_Owners_Json.CoOwnersSNo);
                                sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text = Co_Owners_Json.NameCoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text = Co_Owners_Json.PAN_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text = Co_Owners_Json.Aadhaar_CoOwner;
                                // The share is again divided by 100, as for the owner, but here it
                                // is stored as text rather than as a numeric Value.
                                sprITR2CoOwnerProp_Sheet1.Cells[j, 4].Text = Conversions.ToString(Conversion.Val(Co_Owners_Json.PercentShareProperty) / 100);  //% Share
                                j++;
                            }
                        }
                        // Only the exact codes Y, N and D set the occupancy text in row 6. Any
                        // other code leaves whatever that cell already held.
                        if ((Operators.CompareString(HPDetailsJson.ifLetOut, "Y", false) == 0)) //let out property
                        {
                            sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Let out";
                        }
                        else if (Operators.CompareString(HPDetailsJson.ifLetOut, "N", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Self-Occupied";
                        }
                        else if (Operators.CompareString(HPDetailsJson.ifLetOut, "D", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Deemed let out";
                        }

                        if (!Information.IsNothing(HPDetailsJson.TenantDetails))
                        {
                            foreach (ScheduleHPJSon.PropertyDetailsJSon.TenantDetailsJson TenantDetailsJson in HPDetailsJson.TenantDetails)
                            {
                                if (k >= sprTenantDetails_Sheet1.RowCount - 1)
                                {
                                    sprTenantDetails_Sheet1.RowCount++;
                                }
                                sprTenantDetails_Sheet1.Cells[k, 0].Text = Conversions.ToString(ScheduleHPSno);
                                sprTenantDetails_Sheet1.Cells[k, 1].Text = TenantDetailsJson.NameofTenant;
                                sprTenantDetails_Sheet1.Cells[k, 2].Text = TenantDetailsJson.PANofTenant;
                                sprTenantDetails_Sheet1.Cells[k, 3].Text = TenantDetailsJson.AadhaarofTenant;
                                sprTenantDetails_Sheet1.Cells[k, 4].Text = TenantDetailsJson.PANTANofTenant;
                                k++;
                            }
                        }
                        // Rows 9 to 19 take the rent computation in order, from annual letable
                        // value to income from the property. Only row 9 is set as a numeric Value;
                        // the others are written as text.
                        sprHouseProperty_Sheet1.Cells[9, i + 1].Value = Conversion.Val(HPDetailsJson.Rentdetails.AnnualLetableValue);
                        sprHouseProperty_Sheet1.Cells[10, i + 1].Text = Conversions.ToString(Conversion.Val(HPDetailsJson.Rentdetails.RentNotRealized));
                        sprHouseProperty_Sheet1.Cells[11, i + 1].Text = Conversions.ToString(Conversion.Val(HPDetailsJson.Rentdetails.LocalTaxes));
                        sprHouseProperty_Sheet1.Cells[12, i + 1].Text = Conversions.ToString(Conversion.Val(HPDetailsJson.Rentdetails.TotalUnrealizedAndTax));
                        sprHouseProperty_Sheet1.Cells[13, i + 1].Text = Conversions.ToString(Conversion.Val(HPDetailsJson.Rentdetails.BalanceALV));
                        sprHouseProperty_Sheet1.Cells[14, i + 1].Text = Conversions.ToString(Conversion.Val(HPDetailsJson.Rentdetails.AnnualOfPropOwned));
                        sprHouseProperty_Sheet1.Cells[15, i + 1].Text = Conversions.ToString(Conversion.Val(HPDetailsJson.Rentdetails.ThirtyPercentOfBalance));
                        sprHouseProperty_Sheet1.Cells[16, i + 1].Text = Conversions.ToString(Conversion.Val(HPDetailsJson.Rentdetails.IntOnBorwCap));
                        sprHouseProperty_Sheet1.Cells[17, i + 1].Text = Conversions.ToString(Conversion.Val(HPDetailsJson.Rentdetails.TotalDeduct));
                        sprHouseProperty_Sheet1.Cells[18, i + 1].Text = Conversions.ToString(Conversion.Val(HPDetailsJson.Rentdetails.ArrearsUnrealizedRentRcvd));
                        sprHouseProperty_Sheet1.Cells[19, i + 1].Text = Conversions.ToString(Conversion.Val(HPDetailsJson.Rentdetails.IncomeOfHP));

                        // Loan rows are written only when both Section24B and its detail list are
                        // present; otherwise the interest sheet is not touched for this property.
                        if (!Information.IsNothing(HPDetailsJson.Rentdetails.Section24B))
                        {
                            if (!Information.IsNothing(HPDetailsJson.Rentdetails.Section24B.Section24BDtls))
                            {
                                foreach (Section24BJSon.Section24BDtlsJson TPSADetailsJson in HPDetailsJson.Rentdetails.Section24B.Section24BDtls)
                                {
                                    // This uses the same grow-before-last-row test as the co-owner
                                    // and tenant sheets.
                                    if (m >= sprHPInterest_Sheet1.RowCount - 1)
                                    {
                                        sprHPInterest_Sheet1.RowCount++;
                                    }
                                    // Loan rows are tagged with i + 1, the property's position in
                                    // the import, not with the JSON serial number that the tenant
                                    // rows use.
                                    sprHPInterest_Sheet1.Cells[m, 0].Text = Conversions.ToString(i + 1);
                                    sprHPInterest_Sheet1.Cells[m, 1].Value = TPSADetailsJson.LoanTknFrom;
                                    sprHPInterest_Sheet1.Cells[m, 2].Text = TPSADetailsJson.BankOrInstnName;
                                    sprHPInterest_Sheet1.Cells[m, 3].Text = TPSADetailsJson.LoanAccNoOfBankOrInstnRefNo;
                                    // The loan date is written only when the text parses as a
                                    // date, in dd/MM/yyyy form. Otherwise the cell keeps its
                                    // earlier content.
                                    if (Information.IsDate(TPSADetailsJson.DateofLoan))
                                    {
                                        sprHPInterest_Sheet1.Cells[m, 4].Text = Strings.Format(Conversions.ToDate(TPSADetailsJson.DateofLoan), "dd/MM/yyyy");
                                    }
                                    sprHPInterest_Sheet1.Cells[m, 5].Text = Conversions.ToString(TPSADetailsJson.TotalLoanAmt);
                                    sprHPInterest_Sheet1.Cells[m, 6].Text = Conversions.ToString(TPSADetailsJson.LoanOutstndngAmt);
                                    sprHPInterest_Sheet1.Cells[m, 7].Text = Conversions.ToString(TPSADetailsJson.InterestUs24B);
                                    m += 1;
                                }
                                // The interest sheet's change handler runs with null sender and
                                // arguments after each property's loans, so it must tolerate
                                // nulls.
                                sprHPInterest_Change(null, null);
                            }
                        }
                        // Advances to the next property column. Because i ends as the property
                        // count, the next import method must reset it.
                        i += 1;
                    }


                }
                // These two schedule-level totals are filled whenever ScheduleHP exists, even if
                // it has no property details.
                txtRentEarlierYear.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleHP.PassThroghIncome));
                txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleHP.TotalIncomeChargeableUnHP));
            }

            // The house-property change handler runs once at the end with a dummy sender and a
            // change at row 0, column 1. This happens even when ScheduleHP is null, so the
            // dependent recalculation follows every import.
            sprHouseProperty_Change(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));


        }
        /// <summary>
        /// BBS entries fill rows of sprBBS_Sheet1 by i. Their payment details fill
        /// sprBBSDetail_Sheet1 by a separate counter k that runs across all entries. The TPSA block
        /// after that stands on its own and runs even when ScheduleBBS is absent.
        /// </summary>
        private void ImportBBS_TPSA(ref ITR6JSon ITR6)
        {
            i = 0;
            if (!Information.IsNothing(ITR6.ScheduleBBS))
            {
                // k is 1-based, so detail row k - 1 is written; it keeps increasing across every
                // BBS entry.
                short k = 1;
                foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.ScheduleBBSJSon.BBSJSon ScheduleBBSJson in ITR6.ScheduleBBS.BBS)
                {
                    // This uses the same spare-row growth as the other grids: a row is added when
                    // i reaches RowCount - 1.
                    if (i >= sprBBS_Sheet1.RowCount - 1)
                    {
                        sprBBS_Sheet1.RowCount++;
                    }

                    // The declaration date is written only when it parses; an unparseable date
                    // leaves column 0 as it was.
                    if (Information.IsDate(ScheduleBBSJson.DateOfDeclareDividProfDomesComp))
                    {
                        sprBBS_Sheet1.Cells[i, 0].Text = Conversions.ToDate(ScheduleBBSJson.DateOfDeclareDividProfDomesComp).ToString("dd/MM/yyyy");
                    }
                    sprBBS_Sheet1.Cells[i, 1].Value = Conversion.Val(ScheduleBBSJson.CmpBuyBckShrAmt);
                    sprBBS_Sheet1.Cells[i, 2].Value = Conversion.Val(ScheduleBBSJson.CmpRecShrAmt);
                    sprBBS_Sheet1.Cells[i, 3].Value = Conversion.Val(ScheduleBBSJson.CmpDistIncm);
                    // Columns 4 to 7 come from the nested TaxPayOnDividDeclarOrPaid object:
                    // additional tax, surcharge, cess and their total.
                    sprBBS_Sheet1.Cells[i, 4].Value = Conversion.Val(ScheduleBBSJson.TaxPayOnDividDeclarOrPaid.AddLITPayUs115QA);
                    sprBBS_Sheet1.Cells[i, 5].Value = Conversion.Val(ScheduleBBSJson.TaxPayOnDividDeclarOrPaid.Surcharge);
                    sprBBS_Sheet1.Cells[i, 6].Value = Conversion.Val(ScheduleBBSJson.TaxPayOnDividDeclarOrPaid.EducationCess);
                    sprBBS_Sheet1.Cells[i, 7].Value = Conversion.Val(ScheduleBBSJson.TaxPayOnDividDeclarOrPaid.TotBBSPayable);
                    sprBBS_Sheet1.Cells[i, 8].Value = Conversion.Val(ScheduleBBSJson.IntPayUs115QB);
                    sprBBS_Sheet1.Cells[i, 9].Value = Conversion.Val(ScheduleBBSJson.AddLITPlusIntrestPayable);
                    if (!Information.IsNothing(ScheduleBBSJson.TaxPaymentOnDDTndBBS))
                    {
                        foreach (ScheduleBBSJSon.BBSJSon.TaxPaymentOnDDTndBBSJson TaxPaymentOnDDTndBBSJson in ScheduleBBSJson.TaxPaymentOnDDTndBBS)
                        {
                            // Unlike the other grids, this sheet grows only when k exceeds
                            // RowCount, that is, when row k - 1 would be the first missing row, so
                            // no spare row is kept. With RowCount 2 and k = 3, the sheet grows to
                            // 3 and row 2 is written.
                            if (k > sprBBSDetail_Sheet1.RowCount)
                            {
                                sprBBSDetail_Sheet1.RowCount++;
                            }
                            // Column 0 links each detail row to its BBS row by 1-based position,
                            // so all payments of the first BBS entry carry "1".
                            sprBBSDetail_Sheet1.Cells[k - 1, 0].Text = (i + 1).ToString();
                            if (Information.IsDate(TaxPaymentOnDDTndBBSJson.DateDep))
                            {
                                sprBBSDetail_Sheet1.Cells[k - 1, 1].Text = Conversions.ToDate(TaxPaymentOnDDTndBBSJson.DateDep).ToString("dd/MM/yyyy");
                            }
                            sprBBSDetail_Sheet1.Cells[k - 1, 2].Text = TaxPaymentOnDDTndBBSJson.NameOfBankAndBranch.NameOfBank;
                            sprBBSDetail_Sheet1.Cells[k - 1, 3].Text = TaxPaymentOnDDTndBBSJson.NameOfBankAndBranch.NameOfBranch;
                            sprBBSDetail_Sheet1.Cells[k - 1, 4].Text = TaxPaymentOnDDTndBBSJson.BSRCode;
                            sprBBSDetail_Sheet1.Cells[k - 1, 5].Text = Conversions.ToString(TaxPaymentOnDDTndBBSJson.SrlNoOfChaln);
                            sprBBSDetail_Sheet1.Cells[k - 1, 6].Text = Conversions.ToString(TaxPaymentOnDDTndBBSJson.Amt);
                            // The cast is required because short + int produces int in C#.
                            k = (Int16)(k + 1);
                        }
                    }

                    // Tax paid and net payable or refund are written after the detail rows; they
                    // come from the entry itself, not from summing the details.
                    sprBBS_Sheet1.Cells[i, 10].Value = Conversion.Val(ScheduleBBSJson.TaxAndInterestPaid);
                    sprBBS_Sheet1.Cells[i, 11].Value = Conversion.Val(ScheduleBBSJson.NetBBSPayableOrRefund);
                    i += 1;
                }
            }
            if (!Information.IsNothing(ITR6.ScheduleTPSA))
            {
                // The TPSA amounts are converted straight to text without Val, so their original
                // numeric formatting is kept.
                txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(ITR6.ScheduleTPSA.AmtPrimaryAdjUs92CE_2A);
                txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(ITR6.ScheduleTPSA.AdditionalIncTax18PercAbove);
                txtSurcharge12Perc.Text = Conversions.ToString(ITR6.ScheduleTPSA.Surcharge12Perc);
                txtHealthEducationCess.Text = Conversions.ToString(ITR6.ScheduleTPSA.HealthEducationCess);
                txtTotalAdditionalTax.Text = Conversions.ToString(ITR6.ScheduleTPSA.TotalAdditionalTax);
                txtTaxesPaid.Text = Conversions.ToString(ITR6.ScheduleTPSA.TaxesPaid);
                txtNetTaxPayable.Text = Conversions.ToString(ITR6.ScheduleTPSA.NetTaxPayable);
                txtTotalAmountDeposited.Text = Conversions.ToString(ITR6.ScheduleTPSA.TotalAmountDeposited);
                // i is reset because it still holds the BBS row count; payment rows start again at
                // row 0.
                i = 0;
                if (!Information.IsNothing(ITR6.ScheduleTPSA))
                {
                    if (!Information.IsNothing(ITR6.ScheduleTPSA.DtlsTaxesPaid))
                    {
                        foreach (ScheduleTPSAJSon.DtlsTaxesPaidJson TPSADetailsJson in ITR6.ScheduleTPSA.DtlsTaxesPaid)
                        {
                            // This uses the same grow-before-last-row test, so a spare row stays
                            // at the bottom of the payment grid.
                            if (i >= sprTPSAPaymentDetails_Sheet1.RowCount - 1)
                            {
                                sprTPSAPaymentDetails_Sheet1.RowCount++;
                            }
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = TPSADetailsJson.BSRCode;
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = TPSADetailsJson.BankBranchName;
                            // The deposit date appears only when it parses; other values leave
                            // column 2 unchanged.
                            if (Information.IsDate(TPSADetailsJson.DateDep))
                            {
                                sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(TPSADetailsJson.DateDep).ToString("dd/MM/yyyy");
                            }
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(TPSADetailsJson.SrlNoOfChaln);
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(TPSADetailsJson.Amount);
                            i += 1;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Each 115TD amount goes through Val before display, so a missing or non-numeric value
        /// shows as 0 and a numeric one loses any surrounding text. The deposit rows reuse the
        /// shared counter i from row 0.
        /// </summary>
        private void ImportSchedule115TD(ref ITR6JSon ITR6)
        {
            if (!Information.IsNothing(ITR6.Schedule115TD))
            {
                txt115TD_1.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.FMVTotTrustInst));
                txt115TD_2.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.LessTotLiaTrustInst));
                txt115TD_3.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.NetValAsst));
                txt115TD_4i.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.FMVAsstAcqrdRfrdSec101));
                txt115TD_4ii.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn));
                txt115TD_4iii.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.FMVAsstTrnfsrdSec115TD2));
                txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.FMVTotal));
                txt115TD_5.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.LiabilityRespectofAsset4Above));
                txt115TD_6.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.AccretedIncomeSection115TD));
                txt115TD_7.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.AddIncPay115TDMarginalRate));
                txt115TD_8.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.InterestPayable115TE));
                // The specified date is written only when it parses as a date, in dd/MM/yyyy form.
                // Otherwise txt115TD_9 keeps its previous text.
                if (Information.IsDate(ITR6.Schedule115TD.SpecifiedDateUs115TD))
                {
                    txt115TD_9.Text = Strings.Format(Conversions.ToDate(ITR6.Schedule115TD.SpecifiedDateUs115TD), "dd/MM/yyyy");
                }
                txt115TD_10.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.AddIncIntstPayb));
                txt115TD_11.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.TaxIntstPaid));
                txt115TD_12.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.NetPaybleRefble));
                i = 0;
                // Deposit rows are filled only when both the DepositofTaxAccInc container and its
                // detail list exist.
                if (!Information.IsNothing(ITR6.Schedule115TD.DepositofTaxAccInc))
                {
                    if (!Information.IsNothing(ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls))
                    {
                        foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson DepositofTaxAccIncDtlsJson in ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls)
                        {
                            // Here the test is i > RowCount - 1, so a row is added only when i
                            // equals RowCount and no spare row is kept. With RowCount 1, i = 0
                            // writes row 0 directly, and i = 1 grows the sheet to 2 first.
                            if (i > spr115TDPaymentDetails_Sheet1.RowCount - 1)
                            {
                                spr115TDPaymentDetails_Sheet1.RowCount++;
                            }
                            spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text = DepositofTaxAccIncDtlsJson.BSRCode;
                            spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text = DepositofTaxAccIncDtlsJson.NameBankBranch;
                            if (Information.IsDate(DepositofTaxAccIncDtlsJson.DateDep))
                            {
                                spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(DepositofTaxAccIncDtlsJson.DateDep).ToString("dd/MM/yyyy");
                            }
                            // Challan serial number and amount pass through Val, unlike the TPSA
                            // grid, so non-numeric values appear as 0.
                            spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(DepositofTaxAccIncDtlsJson.SrlNoOfChaln));
                            spr115TDPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(DepositofTaxAccIncDtlsJson.Amount));
                            i += 1;
                        }
                    }
                }
            }
        }
        #endregion
    }
}
