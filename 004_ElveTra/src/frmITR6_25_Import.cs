/*
 * Copies the house-property, BBS, TPSA and 115TD sections of a deserialized return object into the
 * form's spread grids and text boxes; each method takes that object by ref but only reads from it.
 * All three methods share the form-level counter i as the current row or column index, and each
 * resets it to 0 before its own loop. Child grids (co-owners, tenants, loan interest, BBS
 * deposits, payments) are filled with running row counters, and rows are added as the counters
 * outgrow the grid. After loading properties, ImportScheduleHP calls the grids' change handlers
 * directly to refresh dependent values.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static ElveTra.TPITRMod1;


namespace ElveTra
{
    public partial class frmITR6_25
    {
        // ' ------------------------------------------------------
        // ' SCHEDULE HP
        // ' ------------------------------------------------------
        private void ImportScheduleHP(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // The co-owner (j), tenant (k) and loan-interest (IntRow) counters are declared
            // outside the property loop, so rows from every property are appended one after
            // another instead of restarting at row 0 for each property.
            int j = 0;
            int k = 0;
            // i is a form field shared with the other import methods. Here it counts properties,
            // and property n is written to column n, so column 0 is never written by this method.
            i = 0;
            short SrNo;
            int IntRow = 0;
            if (ITR6.ScheduleHP is object)
            {
                if (ITR6.ScheduleHP.PropertyDetails is object)
                {
                    foreach (var HPRow in ITR6.ScheduleHP.PropertyDetails)
                    {
                        // Column i+1 is about to be written, and it does not exist once i reaches
                        // ColumnCount - 1. For example, with ColumnCount 3 the third property (i =
                        // 2) triggers HPAdvanceNext before column 3 is written.
                        if (i >= sprHouseProperty_Sheet1.ColumnCount - 1)
                            HPAdvanceNext();
                        // The serial number from the data, not the loop position, is what tags
                        // this property's tenant rows below.
                        SrNo = (short)HPRow.HPSNo;
                        sprHouseProperty_Sheet1.Cells[0, i + 1].Text = HPRow.AddressDetailWithZipCode.AddrDetail;
                        sprHouseProperty_Sheet1.Cells[1, i + 1].Text = HPRow.AddressDetailWithZipCode.CityOrTownOrDistrict;
                        sprHouseProperty_Sheet1.Cells[2, i + 1].Text = DecodeState(HPRow.AddressDetailWithZipCode.StateCode);
                        sprHouseProperty_Sheet1.Cells[3, i + 1].Text = Conversions.ToString(HPRow.AddressDetailWithZipCode.PinCode);
                        sprHouseProperty_Sheet1.Cells[20, i + 1].Value = HPRow.PropertyOwner;
                        // The last argument false makes the comparison binary and case-sensitive,
                        // so only the exact text "YES" ticks the co-owned cell and any other value
                        // clears it.
                        if (Operators.CompareString(HPRow.PropCoOwnedFlg, "YES", false) == 0)
                        {
                            sprHouseProperty_Sheet1.Cells[4, i + 1].Value = true;
                        }
                        else
                        {
                            sprHouseProperty_Sheet1.Cells[4, i + 1].Value = false;
                        }

                        // The share percentage is stored as a fraction: "50" becomes 0.5 and
                        // "37.5" becomes 0.375.
                        sprHouseProperty_Sheet1.Cells[5, i + 1].Value = Conversion.Val(HPRow.AssessePercentShareProp) / 100d;
                        if (HPRow.CoOwners is object)
                        {
                            foreach (var CoOwnProp in HPRow.CoOwners)
                            {
                                // The grid grows while j is at or past the last row, which keeps
                                // one empty row at the end. With RowCount 5 and j = 4, the grid
                                // grows to 6 and row 4 is written.
                                if (j >= sprITR2CoOwnerProp_Sheet1.RowCount - 1)
                                    sprITR2CoOwnerProp_Sheet1.RowCount += 1;
                                sprITR2CoOwnerProp_Sheet1.Cells[j, 0].Text = Conversions.ToString(CoOwnProp.CoOwnersSNo);
                                sprITR2CoOwnerProp_Sheet1.Cells[j, 1].Text = CoOwnProp.NameCoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[j, 2].Text = CoOwnProp.PAN_CoOwner;
                                sprITR2CoOwnerProp_Sheet1.Cells[j, 3].Text = CoOwnProp.Aadhaar_CoOwner;
                                // The co-owner share is written as the text of the fraction, for
                                // example "0.25" for 25, not as a numeric Value.
                                sprITR2CoOwnerProp_Sheet1.Cells[j, 4].Text = Conversions.ToString(Conversion.Val(CoOwnProp.PercentShareProperty) / 100d);
                                j += 1;
                            }
                        }

                        // Only the codes Y, N and D are mapped, case-sensitively. Any other code
                        // leaves the cell with whatever text it already held.
                        if (Operators.CompareString(HPRow.ifLetOut, "Y", false) == 0)
                            sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Let out";
                        else if (Operators.CompareString(HPRow.ifLetOut, "N", false) == 0)
                            sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Self-Occupied";
                        else if (Operators.CompareString(HPRow.ifLetOut, "D", false) == 0)
                            sprHouseProperty_Sheet1.Cells[6, i + 1].Text = "Deemed let out";
                        if (HPRow.TenantDetails is object)
                        {
                            foreach (var TenRow in HPRow.TenantDetails)
                            {
                                if (k >= sprTenantDetails_Sheet1.RowCount - 1)
                                    sprTenantDetails_Sheet1.RowCount += 1;
                                // Tenant rows of all properties share one grid, and column 0 ties
                                // each row back to its property through HPSNo.
                                sprTenantDetails_Sheet1.Cells[k, 0].Text = Conversions.ToString((int)SrNo);
                                sprTenantDetails_Sheet1.Cells[k, 1].Text = TenRow.NameofTenant;
                                sprTenantDetails_Sheet1.Cells[k, 2].Text = TenRow.PANofTenant;
                                sprTenantDetails_Sheet1.Cells[k, 3].Text = TenRow.AadhaarofTenant;
                                sprTenantDetails_Sheet1.Cells[k, 4].Text = TenRow.PANTANofTenant;
                                k += 1;
                            }
                        }

                        // The annual letable value is stored as a numeric Value, while the
                        // remaining rent figures are written as text of their Val result.
                        sprHouseProperty_Sheet1.Cells[9, i + 1].Value = Conversion.Val(HPRow.Rentdetails.AnnualLetableValue);
                        sprHouseProperty_Sheet1.Cells[10, i + 1].Text = Conversions.ToString(Conversion.Val(HPRow.Rentdetails.RentNotRealized));
                        sprHouseProperty_Sheet1.Cells[11, i + 1].Text = Conversions.ToString(Conversion.Val(HPRow.Rentdetails.LocalTaxes));
                        sprHouseProperty_Sheet1.Cells[12, i + 1].Text = Conversions.ToString(Conversion.Val(HPRow.Rentdetails.TotalUnrealizedAndTax));
                        sprHouseProperty_Sheet1.Cells[13, i + 1].Text = Conversions.ToString(Conversion.Val(HPRow.Rentdetails.BalanceALV));
                        sprHouseProperty_Sheet1.Cells[14, i + 1].Text = Conversions.ToString(Conversion.Val(HPRow.Rentdetails.AnnualOfPropOwned));
                        sprHouseProperty_Sheet1.Cells[15, i + 1].Text = Conversions.ToString(Conversion.Val(HPRow.Rentdetails.ThirtyPercentOfBalance));
                        sprHouseProperty_Sheet1.Cells[16, i + 1].Text = Conversions.ToString(Conversion.Val(HPRow.Rentdetails.IntOnBorwCap));
                        sprHouseProperty_Sheet1.Cells[17, i + 1].Text = Conversions.ToString(Conversion.Val(HPRow.Rentdetails.TotalDeduct));
                        sprHouseProperty_Sheet1.Cells[18, i + 1].Text = Conversions.ToString(Conversion.Val(HPRow.Rentdetails.ArrearsUnrealizedRentRcvd));
                        sprHouseProperty_Sheet1.Cells[19, i + 1].Text = Conversions.ToString(Conversion.Val(HPRow.Rentdetails.IncomeOfHP));

                        // Only Section24B and its detail list are checked for presence. A property
                        // without them adds no interest rows and skips the interest handler call.
                        if ((object)HPRow.Rentdetails.Section24B != null && (object)HPRow.Rentdetails.Section24B.Section24BDtls != null)
                        {
                            foreach (var SubRows in HPRow.Rentdetails.Section24B.Section24BDtls)
                            {
                                if (IntRow >= sprHPInterest_Sheet1.RowCount - 1)
                                    sprHPInterest_Sheet1.RowCount += 1;
                                // Interest rows are tied to their property by its position in the
                                // grid (i + 1), not by HPSNo as the tenant rows are.
                                sprHPInterest_Sheet1.Cells[IntRow, 0].Text = Conversions.ToString((i + 1));
                                sprHPInterest_Sheet1.Cells[IntRow, 1].Value = SubRows.LoanTknFrom;
                                sprHPInterest_Sheet1.Cells[IntRow, 2].Text = SubRows.BankOrInstnName;
                                sprHPInterest_Sheet1.Cells[IntRow, 3].Text = SubRows.LoanAccNoOfBankOrInstnRefNo;
                                // A value that does not parse as a date leaves the loan-date cell
                                // untouched instead of failing the import.
                                if (Information.IsDate(SubRows.DateofLoan))
                                {
                                    sprHPInterest_Sheet1.Cells[IntRow, 4].Text = Strings.Format(Conversions.ToDate(SubRows.DateofLoan), "dd/MM/yyyy");
                                }

                                sprHPInterest_Sheet1.Cells[IntRow, 5].Text = Conversions.ToString(SubRows.TotalLoanAmt);
                                sprHPInterest_Sheet1.Cells[IntRow, 6].Text = Conversions.ToString(SubRows.LoanOutstndngAmt);
                                sprHPInterest_Sheet1.Cells[IntRow, 7].Text = Conversions.ToString(SubRows.InterestUs24B);
                                IntRow += 1;
                            }

                            // The interest grid's change handler is invoked directly with null
                            // sender and arguments. It runs once for each property that has loan
                            // details, after that property's rows are written.
                            sprHPInterest_Change(null, null);
                        }

                        // Advancing i moves the next property to the next column and also changes
                        // the tag used for its interest rows.
                        i += 1;
                    }
                }

                txtRentEarlierYear.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleHP.PassThroghIncome));
                txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleHP.TotalIncomeChargeableUnHP));
            }

            // This runs even when ScheduleHP is absent. The arguments describe a change at row 0,
            // column 1 of the house-property grid.
            sprHouseProperty_Change(new object(), new ChangeEventArgs(new SpreadView(sprHouseProperty), 0, 1));
        }

        // ' ------------------------------------------------------
        // ' IMPORT BBS and SCHEDULE TPSA
        // ' ------------------------------------------------------
        private void ImportBBS_TPSA(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // The shared counter i now indexes BBS rows and is reused later for TPSA payment rows.
            i = 0;
            short SubRow;
            if (ITR6.ScheduleBBS is object)
            {
                // SubRow is a 1-based running index into the deposit-detail grid across all BBS
                // rows. Row SubRow - 1 is written each time.
                SubRow = 1;
                foreach (var DIVRow in ITR6.ScheduleBBS.BBS)
                {
                    // As with the other grids, one spare row is kept at the end: growth happens
                    // when i reaches RowCount - 1.
                    if (i >= sprBBS_Sheet1.RowCount - 1)
                        sprBBS_Sheet1.RowCount += 1;
                    if (Information.IsDate(DIVRow.DateOfDeclareDividProfDomesComp))
                    {
                        sprBBS_Sheet1.Cells[i, 0].Text = Conversions.ToDate(DIVRow.DateOfDeclareDividProfDomesComp).ToString("dd/MM/yyyy");
                    }
                    // The amounts are stored as numeric Values parsed by Val, so non-numeric text
                    // contributes its leading number or zero.
                    sprBBS_Sheet1.Cells[i, 1].Value = Conversion.Val(DIVRow.CmpBuyBckShrAmt);
                    sprBBS_Sheet1.Cells[i, 2].Value = Conversion.Val(DIVRow.CmpRecShrAmt);
                    sprBBS_Sheet1.Cells[i, 3].Value = Conversion.Val(DIVRow.CmpDistIncm);
                    sprBBS_Sheet1.Cells[i, 4].Value = Conversion.Val(DIVRow.TaxPayOnDividDeclarOrPaid.AddLITPayUs115QA);
                    sprBBS_Sheet1.Cells[i, 5].Value = Conversion.Val(DIVRow.TaxPayOnDividDeclarOrPaid.Surcharge);
                    sprBBS_Sheet1.Cells[i, 6].Value = Conversion.Val(DIVRow.TaxPayOnDividDeclarOrPaid.EducationCess);
                    sprBBS_Sheet1.Cells[i, 7].Value = Conversion.Val(DIVRow.TaxPayOnDividDeclarOrPaid.TotBBSPayable);
                    sprBBS_Sheet1.Cells[i, 8].Value = Conversion.Val(DIVRow.IntPayUs115QB);
                    sprBBS_Sheet1.Cells[i, 9].Value = Conversion.Val(DIVRow.AddLITPlusIntrestPayable);
                    if (DIVRow.TaxPaymentOnDDTndBBS is object)
                    {
                        foreach (var DividRow in DIVRow.TaxPaymentOnDDTndBBS)
                        {
                            // This grid grows only when row SubRow - 1 does not exist, so no spare
                            // row is kept. With RowCount 3 and SubRow 4, one row is added and row
                            // 3 is written.
                            if (SubRow > sprBBSDetail_Sheet1.RowCount)
                                sprBBSDetail_Sheet1.RowCount += 1;
                            // Column 0 links each deposit row to its parent BBS row by 1-based
                            // position.
                            sprBBSDetail_Sheet1.Cells[SubRow - 1, 0].Text = (i + 1).ToString();
                            if (Information.IsDate(DividRow.DateDep))
                            {
                                sprBBSDetail_Sheet1.Cells[SubRow - 1, 1].Text = Conversions.ToDate(DividRow.DateDep).ToString("dd/MM/yyyy");
                            }

                            sprBBSDetail_Sheet1.Cells[SubRow - 1, 2].Text = DividRow.NameOfBankAndBranch.NameOfBank;
                            sprBBSDetail_Sheet1.Cells[SubRow - 1, 3].Text = DividRow.NameOfBankAndBranch.NameOfBranch;
                            sprBBSDetail_Sheet1.Cells[SubRow - 1, 4].Text = DividRow.BSRCode;
                            sprBBSDetail_Sheet1.Cells[SubRow - 1, 5].Text = Conversions.ToString(DividRow.SrlNoOfChaln);
                            sprBBSDetail_Sheet1.Cells[SubRow - 1, 6].Text = Conversions.ToString(DividRow.Amt);
                            SubRow = (short)(SubRow + 1);
                        }
                    }

                    // The paid and net totals are written after the deposit rows, in the last two
                    // columns of the parent row.
                    sprBBS_Sheet1.Cells[i, 10].Value = Conversion.Val(DIVRow.TaxAndInterestPaid);
                    sprBBS_Sheet1.Cells[i, 11].Value = Conversion.Val(DIVRow.NetBBSPayableOrRefund);
                    i += 1;
                }
            }

            if (ITR6.ScheduleTPSA is object)
            {
                // The TPSA figures are converted directly with Conversions.ToString, without
                // passing through Val as the HP and 115TD figures do.
                txtAmtPrimaryAdjUs92CE_2A.Text = Conversions.ToString(ITR6.ScheduleTPSA.AmtPrimaryAdjUs92CE_2A);
                txtAdditionalIncTax18PercAbove.Text = Conversions.ToString(ITR6.ScheduleTPSA.AdditionalIncTax18PercAbove);
                txtSurcharge12Perc.Text = Conversions.ToString(ITR6.ScheduleTPSA.Surcharge12Perc);
                txtHealthEducationCess.Text = Conversions.ToString(ITR6.ScheduleTPSA.HealthEducationCess);
                txtTotalAdditionalTax.Text = Conversions.ToString(ITR6.ScheduleTPSA.TotalAdditionalTax);
                txtTaxesPaid.Text = Conversions.ToString(ITR6.ScheduleTPSA.TaxesPaid);
                txtNetTaxPayable.Text = Conversions.ToString(ITR6.ScheduleTPSA.NetTaxPayable);
                txtTotalAmountDeposited.Text = Conversions.ToString(ITR6.ScheduleTPSA.TotalAmountDeposited);
                // i is reset so that payment rows start at row 0, independent of how many BBS rows
                // were written.
                i = 0;
                if (ITR6.ScheduleTPSA is object && ITR6.ScheduleTPSA.DtlsTaxesPaid is object)
                {
                    foreach (var TPSARow in ITR6.ScheduleTPSA.DtlsTaxesPaid)
                    {
                        // One spare row is kept at the end, the same as in the BBS and
                        // house-property child grids.
                        if (i >= sprTPSAPaymentDetails_Sheet1.RowCount - 1)
                            sprTPSAPaymentDetails_Sheet1.RowCount += 1;
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 0].Text = TPSARow.BSRCode;
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 1].Text = TPSARow.BankBranchName;
                        if (Information.IsDate(TPSARow.DateDep))
                        {
                            sprTPSAPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(TPSARow.DateDep).ToString("dd/MM/yyyy");
                        }

                        sprTPSAPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(TPSARow.SrlNoOfChaln);
                        sprTPSAPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(TPSARow.Amount);
                        i += 1;
                    }
                }
            }
        }

        // ' ------------------------------------------------------
        // ' IMPORT SCHEDULE 115TD
        // ' ------------------------------------------------------
        private void ImportSchedule115TD(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            if (ITR6.Schedule115TD is object)
            {
                // Passing each figure through Val and back to text normalizes it to a plain
                // number. For example, "1200" shows as "1200" and an unparsable value shows as
                // "0".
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
                // The specified date is filled only when it parses. Otherwise the text box keeps
                // its previous content.
                if (Information.IsDate(ITR6.Schedule115TD.SpecifiedDateUs115TD))
                {
                    txt115TD_9.Text = Strings.Format(Conversions.ToDate(ITR6.Schedule115TD.SpecifiedDateUs115TD), "dd/MM/yyyy");
                }

                txt115TD_10.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.AddIncIntstPayb));
                txt115TD_11.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.TaxIntstPaid));
                txt115TD_12.Text = Conversions.ToString(Conversion.Val(ITR6.Schedule115TD.NetPaybleRefble));
                // i is reset so that 115TD payment rows start at row 0.
                i = 0;
                if (ITR6.Schedule115TD.DepositofTaxAccInc is object && ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls is object)
                {
                    foreach (var row115 in ITR6.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls)
                    {
                        // Here the grid grows only when row i does not exist (i greater than
                        // RowCount - 1), so no spare row is kept. With RowCount 2, i = 2 adds a
                        // third row.
                        if (i > spr115TDPaymentDetails_Sheet1.RowCount - 1)
                            spr115TDPaymentDetails_Sheet1.RowCount += 1;
                        spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text = row115.BSRCode;
                        spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text = row115.NameBankBranch;
                        if (Information.IsDate(row115.DateDep))
                        {
                            spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(row115.DateDep).ToString("dd/MM/yyyy");
                        }

                        // The challan serial number and amount also go through Val, unlike the
                        // TPSA payment rows, which convert the raw values.
                        spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(row115.SrlNoOfChaln));
                        spr115TDPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(row115.Amount));
                        i += 1;
                    }
                }
            }
        }
    }
}
