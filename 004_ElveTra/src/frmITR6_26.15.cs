/*
 * Copies an already parsed ITR6 return object into this form's spreadsheet grids and text boxes,
 * one schedule per method: house property, the TPSA tax figures and challans, the 115TD
 * accreted-income figures and deposits, and the 80-IA and 80-IB deduction amounts. Each method
 * reads only its own schedule, skips it when that schedule is null, and assigns nothing back to
 * the object it receives by reference. Most numbers pass through Conversion.Val, so blank or
 * non-numeric text shows as 0, and dates are shown as dd/MM/yyyy only when Information.IsDate
 * accepts them. All methods except the 80-IB one reuse the form-level counter i, and each resets
 * it before use, so they can run in any order.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the house-property grid with one column per property, and three detail grids
        /// (co-owners, tenants, loan interest) with one row per entry, then triggers the
        /// house-property change handler once at the end.
        /// </summary>
        private void ImportScheduleHP(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // k, l and row are the next free rows of the co-owner, tenant and interest grids. They
            // are never reset between properties, so the entries of every property are stacked one
            // after another in a single grid. For example, two co-owners on the first property and
            // one on the second fill rows 0, 1 and 2.
            int k = 0;
            int l = 0;
            int row = 0;
            // The shared field i is the zero-based index of the property being imported, and the
            // property is written to column i + 1. After the loop, i equals the number of
            // properties read.
            i = 0;
            {
                var withBlock = ITR6;
                if (withBlock.ScheduleHP is object)
                {
                    if (withBlock.ScheduleHP.PropertyDetails is object)
                    {
                        {
                            var withBlock1 = withBlock.ScheduleHP.PropertyDetails;
                            foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleHPJSon.PropertyDetailsJSon PropDetails in withBlock1)
                            {
                                // Column i + 1 does not exist once i reaches ColumnCount - 1, so
                                // HPAdvanceNext is called before any cell of that column is
                                // written.
                                if (i >= sprHouseProperty_Sheet1.ColumnCount - 1)
                                    HPAdvanceNext();
                                // The property's own serial number is kept in j so that each
                                // tenant row below can be tagged with it. Conversions.ToShort
                                // throws if HPSNo is not a number that fits in a short.
                                short j = Conversions.ToShort(PropDetails.HPSNo);
                                sprHouseProperty_Sheet1.Cells[0, i + 1].Text = PropDetails.AddressDetailWithZipCode.AddrDetail;
                                sprHouseProperty_Sheet1.Cells[1, i + 1].Text = PropDetails.AddressDetailWithZipCode.CityOrTownOrDistrict;
                                // The state code from the JSON is passed through
                                // TPITRMod1.DecodeState before display, and the grid shows that
                                // result rather than the raw code.
                                sprHouseProperty_Sheet1.Cells[2, i + 1].Text = TPITRMod1.DecodeState(PropDetails.AddressDetailWithZipCode.StateCode);
                                sprHouseProperty_Sheet1.Cells[3, i + 1].Text = Conversions.ToString(PropDetails.AddressDetailWithZipCode.PinCode);
                                sprHouseProperty_Sheet1.Cells[20, i + 1].Value = PropDetails.PropertyOwner;
                                // The comparison is binary and case-sensitive: only the exact text
                                // "YES" ticks the co-owned box, and "Yes", "yes" or an empty value
                                // all store false.
                                if (Operators.CompareString(PropDetails.PropCoOwnedFlg, "YES", false) == 0)
                                    sprHouseProperty_Sheet1.Cells[4, i + 1].Value = true;
                                else
                                    sprHouseProperty_Sheet1.Cells[4, i + 1].Value = false;
                                // The share is stored as a fraction. For example, "50" becomes 50
                                // / 100 = 0.5, and a blank share becomes 0.
                                sprHouseProperty_Sheet1.Cells[5, i + 1].Value = Conversion.Val(PropDetails.AssessePercentShareProp) / (double)100;
                                if (PropDetails.CoOwners is object)
                                {
                                    var withBlock2 = PropDetails.CoOwners;
                                    foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleHPJSon.PropertyDetailsJSon.CoOwnersJson CoOwnersList in withBlock2)
                                    {
                                        // The grid grows by one row whenever the next index
                                        // reaches the last existing row, so a spare empty row
                                        // always remains below the data. With RowCount 3 and k =
                                        // 2, RowCount becomes 4 before row 2 is written.
                                        if (k >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                                        {
                                            FarPoint.Win.Spread.SheetView argsheet = sprITR2CoOwnerProp_Sheet1;
                                            FarPoint.Win.Spread.SheetView withBlock3 = argsheet;
                                            withBlock3.RowCount = withBlock3.RowCount + 1;
                                        }

                                        // Co-owner rows carry only the co-owner serial number, not
                                        // the property's, so the grid itself does not record which
                                        // property a co-owner belongs to.
                                        sprITR2CoOwnerProp_Sheet1.Cells[k, 0].Text = Conversions.ToString(CoOwnersList.CoOwnersSNo);
                                        sprITR2CoOwnerProp_Sheet1.Cells[k, 1].Text = CoOwnersList.NameCoOwner;
                                        sprITR2CoOwnerProp_Sheet1.Cells[k, 2].Text = CoOwnersList.PAN_CoOwner;
                                        sprITR2CoOwnerProp_Sheet1.Cells[k, 3].Text = CoOwnersList.Aadhaar_CoOwner;
                                        // This share is divided by 100 like the owner's share
                                        // above, but it is written as text. "25" therefore appears
                                        // as "0.25".
                                        sprITR2CoOwnerProp_Sheet1.Cells[k, 4].Text = Conversions.ToString(Conversion.Val(CoOwnersList.PercentShareProperty) / (double)100);
                                        k += 1;
                                    }
                                }

                                // Only the exact codes "Y", "N" and "D" set the occupancy text.
                                // Any other value, including lower case, leaves whatever text the
                                // cell already held.
                                if (Operators.CompareString(PropDetails.ifLetOut, "Y", false) == 0)
                                    sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Let out";
                                else if (Operators.CompareString(PropDetails.ifLetOut, "N", false) == 0)
                                    sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Self-Occupied";
                                else if (Operators.CompareString(PropDetails.ifLetOut, "D", false) == 0)
                                    sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Deemed let out";
                                if (PropDetails.TenantDetails is object)
                                {
                                    var withBlock4 = PropDetails.TenantDetails;
                                    foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleHPJSon.PropertyDetailsJSon.TenantDetailsJson TenantsList in withBlock4)
                                    {
                                        // The same spare-row growth rule as the co-owner grid
                                        // applies here, with l as the next tenant row.
                                        if (l >= sprTenantDetails_Sheet1.RowCount - 1)
                                        {
                                            FarPoint.Win.Spread.SheetView argsheet1 = sprTenantDetails_Sheet1;
                                            FarPoint.Win.Spread.SheetView withBlock5 = argsheet1;
                                            withBlock5.RowCount = withBlock5.RowCount + 1;
                                        }

                                        // Each tenant row is tagged with the property serial
                                        // number j taken from the JSON, not with the column
                                        // position i + 1.
                                        sprTenantDetails_Sheet1.Cells[l, 0].Text = Conversions.ToString(j);
                                        sprTenantDetails_Sheet1.Cells[l, 1].Text = TenantsList.NameofTenant;
                                        sprTenantDetails_Sheet1.Cells[l, 2].Text = TenantsList.PANofTenant;
                                        sprTenantDetails_Sheet1.Cells[l, 3].Text = TenantsList.AadhaarofTenant;
                                        sprTenantDetails_Sheet1.Cells[l, 4].Text = TenantsList.PANTANofTenant;
                                        l += 1;
                                    }
                                }

                                // The annual letable value is stored as a number in Value, while
                                // the following rent figures are stored as text produced by Val,
                                // for example "12000".
                                sprHouseProperty_Sheet1.Cells[9, i + 1].Value = Conversion.Val(PropDetails.Rentdetails.AnnualLetableValue);
                                sprHouseProperty_Sheet1.Cells[10, i + 1].Text = Conversions.ToString(Conversion.Val(PropDetails.Rentdetails.RentNotRealized));
                                sprHouseProperty_Sheet1.Cells[11, i + 1].Text = Conversions.ToString(Conversion.Val(PropDetails.Rentdetails.LocalTaxes));
                                sprHouseProperty_Sheet1.Cells[12, i + 1].Text = Conversions.ToString(Conversion.Val(PropDetails.Rentdetails.TotalUnrealizedAndTax));
                                sprHouseProperty_Sheet1.Cells[13, i + 1].Text = Conversions.ToString(Conversion.Val(PropDetails.Rentdetails.BalanceALV));
                                sprHouseProperty_Sheet1.Cells[14, i + 1].Text = Conversions.ToString(Conversion.Val(PropDetails.Rentdetails.AnnualOfPropOwned));
                                sprHouseProperty_Sheet1.Cells[15, i + 1].Text = Conversions.ToString(Conversion.Val(PropDetails.Rentdetails.ThirtyPercentOfBalance));
                                sprHouseProperty_Sheet1.Cells[16, i + 1].Text = Conversions.ToString(Conversion.Val(PropDetails.Rentdetails.IntOnBorwCap));
                                sprHouseProperty_Sheet1.Cells[17, i + 1].Text = Conversions.ToString(Conversion.Val(PropDetails.Rentdetails.TotalDeduct));
                                sprHouseProperty_Sheet1.Cells[18, i + 1].Text = Conversions.ToString(Conversion.Val(PropDetails.Rentdetails.ArrearsUnrealizedRentRcvd));
                                sprHouseProperty_Sheet1.Cells[19, i + 1].Text = Conversions.ToString(Conversion.Val(PropDetails.Rentdetails.IncomeOfHP));
                                // Both the Section24B block and its detail list must be present
                                // before any interest rows are written. Otherwise the interest
                                // grid is left as it is for this property.
                                if (PropDetails.Rentdetails.Section24B is object && PropDetails.Rentdetails.Section24B.Section24BDtls is object)
                                {
                                    var withBlock6 = PropDetails.Rentdetails.Section24B.Section24BDtls;
                                    foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.Section24BJSon.Section24BDtlsJson IntrestDtls in withBlock6)
                                    {
                                        if (row >= sprHPInterest_Sheet1.RowCount - 1)
                                        {
                                            FarPoint.Win.Spread.SheetView argsheet2 = sprHPInterest_Sheet1;
                                            FarPoint.Win.Spread.SheetView withBlock7 = argsheet2;
                                            withBlock7.RowCount = withBlock7.RowCount + 1;
                                        }

                                        // Interest rows are tagged with the property's column
                                        // position i + 1, not with HPSNo. The two numbers differ
                                        // when the JSON serial numbers do not start at 1 or are
                                        // not in sequence.
                                        sprHPInterest_Sheet1.Cells[row, 0].Text = Conversions.ToString(i + 1);
                                        // LoanTknFrom is assigned to Value rather than Text, so
                                        // the cell keeps the JSON value as it is, without a string
                                        // conversion here.
                                        sprHPInterest_Sheet1.Cells[row, 1].Value = IntrestDtls.LoanTknFrom;
                                        sprHPInterest_Sheet1.Cells[row, 2].Text = IntrestDtls.BankOrInstnName;
                                        sprHPInterest_Sheet1.Cells[row, 3].Text = IntrestDtls.LoanAccNoOfBankOrInstnRefNo;
                                        // A loan date that IsDate rejects, such as an empty
                                        // string, leaves the date cell untouched instead of
                                        // throwing in ToDate.
                                        if (Information.IsDate(IntrestDtls.DateofLoan))
                                            sprHPInterest_Sheet1.Cells[row, 4].Text = Strings.Format(Conversions.ToDate(IntrestDtls.DateofLoan), "dd/MM/yyyy");
                                        sprHPInterest_Sheet1.Cells[row, 5].Text = Conversions.ToString(IntrestDtls.TotalLoanAmt);
                                        sprHPInterest_Sheet1.Cells[row, 6].Text = Conversions.ToString(IntrestDtls.LoanOutstndngAmt);
                                        sprHPInterest_Sheet1.Cells[row, 7].Text = Conversions.ToString(IntrestDtls.InterestUs24B);
                                        row += 1;
                                    }

                                    // The interest grid's change handler is invoked directly with
                                    // null sender and arguments, once per property that has
                                    // interest details, after all of that property's rows are
                                    // written.
                                    sprHPInterest_Change(null, null);
                                }

                                // i advances once per property, whether or not the property had
                                // co-owners, tenants or loans, so every property gets its own
                                // column.
                                i += 1;
                            }
                        }
                    }

                    // These two totals are written even when PropertyDetails is null, as long as
                    // ScheduleHP itself exists.
                    txtRentEarlierYear.Text = Conversions.ToString(Conversion.Val(withBlock.ScheduleHP.PassThroghIncome));
                    txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(withBlock.ScheduleHP.TotalIncomeChargeableUnHP));
                }
            }

            // The handler is called directly with a fresh object as sender and a ChangeEventArgs
            // for row 0, column 1 of a new SpreadView over sprHouseProperty. It runs even when
            // ScheduleHP is null and nothing was imported.
            sprHouseProperty_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprHouseProperty), 0, 1));
        }

        /// <summary>
        /// Copies the eight TPSA amounts into text boxes and lists each challan from DtlsTaxesPaid
        /// as one row of the payment grid.
        /// </summary>
        private void ImportBBS_TPSA(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            i = 0;
            if (ITR6.ScheduleTPSA is object)
            {
                {
                    var withBlock = ITR6.ScheduleTPSA;
                    // Unlike most amounts in this file, these go through Conversions.ToString
                    // without Val, so the text is whatever string conversion the JSON property's
                    // type produces.
                    txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(withBlock.AmtPrimaryAdjUs92CE_2A);
                    txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(withBlock.AdditionalIncTax18PercAbove);
                    txtSurcharge12Perc.Text = Conversions.ToString(withBlock.Surcharge12Perc);
                    txtHealthEducationCess.Text = Conversions.ToString(withBlock.HealthEducationCess);
                    txtTotalAdditionalTax.Text = Conversions.ToString(withBlock.TotalAdditionalTax);
                    txtTaxesPaid.Text = Conversions.ToString(withBlock.TaxesPaid);
                    txtNetTaxPayable.Text = Conversions.ToString(withBlock.NetTaxPayable);
                    txtTotalAmountDeposited.Text = Conversions.ToString(withBlock.TotalAmountDeposited);
                    // i is reset here so that the challan rows always start at row 0 of the
                    // payment grid.
                    i = 0;
                    if (ITR6.ScheduleTPSA is object && ITR6.ScheduleTPSA.DtlsTaxesPaid is object)
                    {
                        var withBlock1 = ITR6.ScheduleTPSA.DtlsTaxesPaid;
                        foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.ScheduleTPSAJSon.DtlsTaxesPaidJson DtlsTaxesPaid in withBlock1)
                        {
                            // The grid grows when i reaches the last row, leaving one spare empty
                            // row, the same rule used by the house-property detail grids.
                            if (i >= sprTPSAPaymentDetails_Sheet1.RowCount - 1)
                            {
                                FarPoint.Win.Spread.SheetView argsheet = sprTPSAPaymentDetails_Sheet1;
                                FarPoint.Win.Spread.SheetView withBlock2 = argsheet;
                                withBlock2.RowCount = withBlock2.RowCount + 1;
                            }

                            sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = DtlsTaxesPaid.BSRCode;
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = DtlsTaxesPaid.BankBranchName;
                            if (Information.IsDate(DtlsTaxesPaid.DateDep))
                                sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(DtlsTaxesPaid.DateDep).ToString("dd/MM/yyyy");
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(DtlsTaxesPaid.SrlNoOfChaln);
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(DtlsTaxesPaid.Amount);
                            i += 1;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Copies the Schedule 115TD amounts into the numbered text boxes and lists each tax
        /// deposit as a row of the 115TD payment grid.
        /// </summary>
        private void ImportSchedule115TD(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (ITR6.Schedule115TD is object)
            {
                {
                    var withBlock = ITR6.Schedule115TD;
                    // Each amount goes through Val, so a missing or non-numeric value shows as "0"
                    // instead of raising an error.
                    txt115TD_1.Text = Conversions.ToString(Conversion.Val(withBlock.FMVTotTrustInst));
                    txt115TD_2.Text = Conversions.ToString(Conversion.Val(withBlock.LessTotLiaTrustInst));
                    txt115TD_3.Text = Conversions.ToString(Conversion.Val(withBlock.NetValAsst));
                    txt115TD_4i.Text = Conversions.ToString(Conversion.Val(withBlock.FMVAsstAcqrdRfrdSec101));
                    txt115TD_4ii.Text = Conversions.ToString(Conversion.Val(withBlock.FMVAsstAcqPeriodFromDateCrtn));
                    txt115TD_4iii.Text = Conversions.ToString(Conversion.Val(withBlock.FMVAsstTrnfsrdSec115TD2));
                    txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(withBlock.FMVTotal));
                    txt115TD_5.Text = Conversions.ToString(Conversion.Val(withBlock.LiabilityRespectofAsset4Above));
                    txt115TD_6.Text = Conversions.ToString(Conversion.Val(withBlock.AccretedIncomeSection115TD));
                    txt115TD_7.Text = Conversions.ToString(Conversion.Val(withBlock.AddIncPay115TDMarginalRate));
                    txt115TD_8.Text = Conversions.ToString(Conversion.Val(withBlock.InterestPayable115TE));
                    // The specified date box is written only when the value parses as a date.
                    // Otherwise it keeps its previous text.
                    if (Information.IsDate(withBlock.SpecifiedDateUs115TD))
                        txt115TD_9.Text = Strings.Format(Conversions.ToDate(withBlock.SpecifiedDateUs115TD), "dd/MM/yyyy");
                    txt115TD_10.Text = Conversions.ToString(Conversion.Val(withBlock.AddIncIntstPayb));
                    txt115TD_11.Text = Conversions.ToString(Conversion.Val(withBlock.TaxIntstPaid));
                    txt115TD_12.Text = Conversions.ToString(Conversion.Val(withBlock.NetPaybleRefble));
                    // i is reset only when Schedule115TD exists, and then serves as the next
                    // deposit row.
                    i = 0;
                    if (ITR6.Schedule115TD.DepositofTaxAccInc is object && ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls is object)
                    {
                        var withBlock1 = ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls;
                        foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson DepositofTaxAccIncDtls in withBlock1)
                        {
                            // This grid uses a strict greater-than test, so it grows only when i
                            // equals RowCount and keeps no spare row. With RowCount 3, rows 0 to 2
                            // are written in place and i = 3 raises RowCount to 4.
                            if (i > spr115TDPaymentDetails_Sheet1.RowCount - 1)
                            {
                                FarPoint.Win.Spread.SheetView argsheet = spr115TDPaymentDetails_Sheet1;
                                FarPoint.Win.Spread.SheetView withBlock2 = argsheet;
                                withBlock2.RowCount = withBlock2.RowCount + 1;
                            }

                            spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text = DepositofTaxAccIncDtls.BSRCode;
                            spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text = DepositofTaxAccIncDtls.NameBankBranch;
                            if (Information.IsDate(DepositofTaxAccIncDtls.DateDep))
                                spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(DepositofTaxAccIncDtls.DateDep).ToString("dd/MM/yyyy");
                            // Challan serial number and amount both go through Val, so text such
                            // as "00123" is shown as "123".
                            spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(DepositofTaxAccIncDtls.SrlNoOfChaln));
                            spr115TDPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(DepositofTaxAccIncDtls.Amount));
                            i += 1;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Writes the 80-IA deduction amounts into rows 0 to 2 of the 80-IA grid, one row per
        /// sub-clause, and the schedule total into row 3.
        /// </summary>
        private void ImportSchedule80_IA(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (ITR6.Schedule80_IA is object)
            {
                {
                    var withBlock = ITR6.Schedule80_IA;
                    {
                        // For each sub-clause, i acts only as a first-item flag: the first amount
                        // goes to column 2, and every later amount goes to column 3.
                        var withBlock1 = withBlock.DeductUs80_IA_4_i;
                        i = 0;
                        foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.Schedule80_IAJSon.Sch80DeductAmtDtlsJSon ItemList in withBlock1.Sch80DeductAmtDtls)
                        {
                            if (i == 0)
                            {
                                sprSch80IA_Sheet1.Cells[0, 2].Value = Conversion.Val(ItemList.DeductAmountSec80);
                                i += 1;
                            }
                            else
                            {
                                // Each later item overwrites column 3, so with three items column
                                // 3 ends up holding the third amount and the second is lost.
                                sprSch80IA_Sheet1.Cells[0, 3].Value = Conversion.Val(ItemList.DeductAmountSec80);
                            }
                        }
                    }

                    {
                        var withBlock2 = withBlock.DeductUs80_IA_4_iv;
                        i = 0;
                        foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.Schedule80_IAJSon.Sch80DeductAmtDtlsJSon ItemList1 in withBlock2.Sch80DeductAmtDtls)
                        {
                            if (i == 0)
                            {
                                sprSch80IA_Sheet1.Cells[1, 2].Value = Conversion.Val(ItemList1.DeductAmountSec80);
                                i += 1;
                            }
                            else
                            {
                                sprSch80IA_Sheet1.Cells[1, 3].Value = Conversion.Val(ItemList1.DeductAmountSec80);
                            }
                        }
                    }

                    // Only the 4_v sub-clause is checked for null before its items are read. The
                    // other two are read without a check.
                    i = 0;
                    if (withBlock.DeductUs80_IA_4_v is object)
                    {
                        {
                            var withBlock3 = withBlock.DeductUs80_IA_4_v;
                            i = 0;
                            foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.Schedule80_IAJSon.Sch80DeductAmtDtlsJSon ItemList2 in withBlock3.Sch80DeductAmtDtls)
                            {
                                if (i == 0)
                                {
                                    sprSch80IA_Sheet1.Cells[2, 2].Value = Conversion.Val(ItemList2.DeductAmountSec80);
                                    i += 1;
                                }
                                else
                                {
                                    sprSch80IA_Sheet1.Cells[2, 3].Value = Conversion.Val(ItemList2.DeductAmountSec80);
                                }
                            }
                        }

                        i = 0;
                    }

                    // The total is stored from the JSON value itself, not summed from the rows
                    // above.
                    sprSch80IA_Sheet1.Cells[3, 2].Value = Conversion.Val(withBlock.TotSchedule80_IA);
                }
            }
        }

        /// <summary>
        /// Writes the 80-IB deduction amounts into column 2, rows 1 to 4, one row per category, and
        /// the schedule total into row 5. Row 0 is not written.
        /// </summary>
        private void ImportSchedule80_IB(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (ITR6.Schedule80_IB is object)
            {
                {
                    var withBlock = ITR6.Schedule80_IB;
                    {
                        var withBlock1 = withBlock.DeductMinOilUs80_IB_9_Und;
                        // Every item writes the same cell, so when the list holds several entries
                        // only the last amount remains.
                        foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.Schedule80_IBJSon.Sch80DeductAmtDtlsJson ItemList in withBlock1.Sch80DeductAmtDtls)
                            sprSch80IB_Sheet1.Cells[1, 2].Value = Conversion.Val(ItemList.DeductAmountSec80);
                    }

                    {
                        var withBlock2 = withBlock.DeductHousUs80_IB_10_Und;
                        foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.Schedule80_IBJSon.Sch80DeductAmtDtlsJson ItemList1 in withBlock2.Sch80DeductAmtDtls)
                            sprSch80IB_Sheet1.Cells[2, 2].Value = Conversion.Val(ItemList1.DeductAmountSec80);
                    }

                    {
                        var withBlock3 = withBlock.DeductFruitVegUs80_IB_11A_Und;
                        foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.Schedule80_IBJSon.Sch80DeductAmtDtlsJson ItemList2 in withBlock3.Sch80DeductAmtDtls)
                            sprSch80IB_Sheet1.Cells[3, 2].Value = Conversion.Val(ItemList2.DeductAmountSec80);
                    }

                    if (withBlock is object)
                    {
                        // Only the food-grain block is checked for null. The three blocks above
                        // are read without a check.
                        if (withBlock.DeductFoodGrainUs80_IB_11A_Und is object)
                        {
                            {
                                var withBlock4 = withBlock.DeductFoodGrainUs80_IB_11A_Und;
                                foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.Schedule80_IBJSon.Sch80DeductAmtDtlsJson ItemList3 in withBlock4.Sch80DeductAmtDtls)
                                    sprSch80IB_Sheet1.Cells[4, 2].Value = Conversion.Val(ItemList3.DeductAmountSec80);
                            }
                        }

                        // The total comes directly from TotSchedule80_IB, not from the rows
                        // written above.
                        sprSch80IB_Sheet1.Cells[5, 2].Value = Conversion.Val(withBlock.TotSchedule80_IB);
                    }
                }
            }
        }
    }
}
