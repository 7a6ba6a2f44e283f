/*
 * Copies schedule data from a deserialized ITR2 JSON object into the form's spreadsheet grids and
 * text boxes, with one import routine per group of schedules. Each routine walks a detail
 * collection in list order and writes entry n to row n, starting at row 0, adding rows when the
 * sheet runs short. It then calls that grid's change handler with null arguments, so the form
 * reacts to the whole imported set at once. Most blocks are skipped when their schedule object or
 * detail list is null, but the four 80D blocks depend on the current contents of their text boxes.
 * These routines do not clear rows beyond the last imported entry.
 */
namespace ElveTra
{
    using FarPoint.Win.Spread;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR2_25 : Form
    {

        /// <summary>
        /// Both schedules use the same detail type and the same 15-column layout, so columns 0
        /// through 14 receive the same fields in the same order in each grid. The row counter is a
        /// short that restarts at 0 for the second grid.
        /// </summary>
        private void ImportSchedule112A_115AD(ref BriteRex.API21.ITR2_25MainJson objJSon)
        {
            // This method fills the 112A Grid and the 115AD Grid from JSON

            // Step 1: Fill the 112A Grid

            short i = 0;
            // The outer check on Schedule112A decides whether the change handler runs. The inner
            // check on the detail list decides whether any row is written, so the handler still
            // runs when the schedule exists but its list is null.
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule112A))
            {
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule112A.Schedule112ADtls))
                {
                    foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule112A115ADTypeJson objSch112AJson in objJSon.ITR.ITR2.Schedule112A.Schedule112ADtls)
                    {
                        // Add a row if the row count doesn't suffice
                        if (i >= sprCG112A_Sheet1.RowCount)
                        {
                            // The grid grows by one row per entry, and only once the counter
                            // reaches RowCount, so a grid that had to grow ends exactly at the
                            // last entry. For example, with 2 rows and 3 entries, i=2 raises
                            // RowCount to 3 and leaves no spare row.
                            var sheetView = this.sprCG112A_Sheet1;
                            sheetView.RowCount += 1;
                        }

                        // All columns other than 2 and 3 are set through Value, so each cell
                        // receives the JSON property's value as it is. Columns 2 and 3, the ISIN
                        // code and the name, are set through Text.
                        sprCG112A_Sheet1.Cells[(int)i, 0].Value = objSch112AJson.ShareOnOrBefore;
                        sprCG112A_Sheet1.Cells[(int)i, 1].Value = objSch112AJson.ShareTransferredOnOrBefore;
                        sprCG112A_Sheet1.Cells[(int)i, 2].Text = objSch112AJson.ISINCode;
                        sprCG112A_Sheet1.Cells[(int)i, 3].Text = objSch112AJson.ShareUnitName;
                        sprCG112A_Sheet1.Cells[(int)i, 4].Value = objSch112AJson.NumSharesUnits;
                        sprCG112A_Sheet1.Cells[(int)i, 5].Value = objSch112AJson.SalePricePerShareUnit;
                        sprCG112A_Sheet1.Cells[(int)i, 6].Value = objSch112AJson.TotSaleValue;
                        sprCG112A_Sheet1.Cells[(int)i, 7].Value = objSch112AJson.CostAcqWithoutIndx;
                        sprCG112A_Sheet1.Cells[(int)i, 8].Value = objSch112AJson.AcquisitionCost;
                        sprCG112A_Sheet1.Cells[(int)i, 9].Value = objSch112AJson.LTCGBeforelowerB1B2;
                        sprCG112A_Sheet1.Cells[(int)i, 10].Value = objSch112AJson.FairMktValuePerShareunit;
                        sprCG112A_Sheet1.Cells[(int)i, 11].Value = objSch112AJson.TotFairMktValueCapAst;
                        sprCG112A_Sheet1.Cells[(int)i, 12].Value = objSch112AJson.ExpExclCnctTransfer;
                        sprCG112A_Sheet1.Cells[(int)i, 13].Value = objSch112AJson.TotalDeductions;
                        sprCG112A_Sheet1.Cells[(int)i, 14].Value = objSch112AJson.Balance;

                        // The short counter is incremented without overflow checking, unlike the
                        // int counters in the deduction import below.
                        i = (short)(i + 1);
                    }
                }
                // The call comes after the loop, so the handler sees every imported row. Because
                // sender and event arguments are null, the handler must not depend on them.
                this.sprCG112A_Change(null, null);
            }

            // Step 2: Fill the 115AD Grid

            i = 0;
            // Same pattern against the 115AD grid. Because i was reset to 0 above, these rows also
            // start at the top of their own grid.
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule115AD))
            {
                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule115AD.Schedule115ADDtls))
                {
                    foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule112A115ADTypeJson objSch115ADJson in objJSon.ITR.ITR2.Schedule115AD.Schedule115ADDtls)
                    {
                        // Add a row if the row count doesn't suffice
                        if (i >= sprCG115AD_Sheet1.RowCount)
                        {
                            var sheetView = this.sprCG115AD_Sheet1;
                            sheetView.RowCount += 1;
                        }

                        sprCG115AD_Sheet1.Cells[(int)i, 0].Value = objSch115ADJson.ShareOnOrBefore;
                        sprCG115AD_Sheet1.Cells[(int)i, 1].Value = objSch115ADJson.ShareTransferredOnOrBefore;
                        sprCG115AD_Sheet1.Cells[(int)i, 2].Text = objSch115ADJson.ISINCode;
                        sprCG115AD_Sheet1.Cells[(int)i, 3].Text = objSch115ADJson.ShareUnitName;
                        sprCG115AD_Sheet1.Cells[(int)i, 4].Value = objSch115ADJson.NumSharesUnits;
                        sprCG115AD_Sheet1.Cells[(int)i, 5].Value = objSch115ADJson.SalePricePerShareUnit;
                        sprCG115AD_Sheet1.Cells[(int)i, 6].Value = objSch115ADJson.TotSaleValue;
                        sprCG115AD_Sheet1.Cells[(int)i, 7].Value = objSch115ADJson.CostAcqWithoutIndx;
                        sprCG115AD_Sheet1.Cells[(int)i, 8].Value = objSch115ADJson.AcquisitionCost;
                        sprCG115AD_Sheet1.Cells[(int)i, 9].Value = objSch115ADJson.LTCGBeforelowerB1B2;
                        sprCG115AD_Sheet1.Cells[(int)i, 10].Value = objSch115ADJson.FairMktValuePerShareunit;
                        sprCG115AD_Sheet1.Cells[(int)i, 11].Value = objSch115ADJson.TotFairMktValueCapAst;
                        sprCG115AD_Sheet1.Cells[(int)i, 12].Value = objSch115ADJson.ExpExclCnctTransfer;
                        sprCG115AD_Sheet1.Cells[(int)i, 13].Value = objSch115ADJson.TotalDeductions;
                        sprCG115AD_Sheet1.Cells[(int)i, 14].Value = objSch115ADJson.Balance;

                        i = (short)(i + 1);
                    }
                }
                // As in step 1, this runs whenever Schedule115AD exists, whether or not any rows
                // were written.
                this.sprCG115AD_Change(null, null);
            }
        }

        //HRA,80C,80D,80E Check for JSON import
        private void ImportScheduleHRA_80C_80D_80E(ref BriteRex.API21.ITR2_25MainJson objJSon)
        {
            // Step 1: Fill the HRA exemption tab

            // JSON fields from Schedule S and Schedule 10(13A)

            if (!(Information.IsNothing(objJSon.ITR.ITR2.ScheduleS) || Information.IsNothing(objJSon.ITR.ITR2.ScheduleS.Section10_13A)))
            {
                // This block reads Section10_13A only when both it and ScheduleS are non-null. The
                // place of work goes into row 0 through Value, and the amounts are converted with
                // Conversions.ToString into column 1 of rows 1, 2, 3, 6, 7 and 8. Rows 4 and 5 are
                // not written here.
                this.sprHRACalculation_Sheet1.Cells[0, 1].Value = objJSon.ITR.ITR2.ScheduleS.Section10_13A.Placeofwork;
                this.sprHRACalculation_Sheet1.Cells[1, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Section10_13A.ActlHRARecv);
                this.sprHRACalculation_Sheet1.Cells[2, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Section10_13A.ActlRentPaid);
                this.sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Section10_13A.DtlsSalUsSec171);
                this.sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Section10_13A.ActlRentPaid10Per);
                this.sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Section10_13A.Sal40Or50Per);
                this.sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleS.Section10_13A.EligbleExmpAllwncUs13A);
            }

            // Step 2: Fill the 80D tab

            int i = 0;

            // The 80D blocks are gated on the text box's existing content, not on the JSON.
            // Conversion.Val reads the leading number of the text, so an empty or non-numeric box
            // gives 0 and the block is skipped. When the gate passes, the Schedule80D chain down
            // to Sch80DInsDtls is dereferenced with no null checks.
            if (Conversion.Val(this.txtHealthInsPremSlfFam.Text) > 0)
            {
                // Self, family
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson objSch80DInsDtlsJson in objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls)
                {
                    // Comparing against RowCount - 1 keeps one empty row after the last entry.
                    // With RowCount 1, i=0 meets 0 >= 0 and the sheet grows to 2. With RowCount 3,
                    // entries 0 and 1 fit, and entry 2 raises the count to 4, leaving row 3 empty.
                    if (i >= this.spr80DHealthIns1a_Sheet1.RowCount - 1)
                    {
                        var sheetView = this.spr80DHealthIns1a_Sheet1;
                        sheetView.RowCount += 1;
                    }

                    this.spr80DHealthIns1a_Sheet1.Cells[i, 0].Text = objSch80DInsDtlsJson.InsurerName;
                    this.spr80DHealthIns1a_Sheet1.Cells[i, 1].Text = objSch80DInsDtlsJson.PolicyNo;
                    // The premium is written as text through Conversions.ToString rather than
                    // through Value.
                    this.spr80DHealthIns1a_Sheet1.Cells[i, 2].Text = Conversions.ToString(objSch80DInsDtlsJson.HealthInsAmt);

                    // Because of checked, an int overflow throws OverflowException instead of
                    // wrapping.
                    i = checked(i + 1);
                }

                // The total is written after the loop, so the gate above tested the box's previous
                // value. The JSON total replaces that value only when it was positive.
                this.txtHealthInsPremSlfFam.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments);
            }

            // The counter is reset so that each 80D grid starts filling at row 0.
            i = 0;
            // This block is gated in the same way as the first 80D block and fills the
            // self-and-family-with-senior-citizen grid from its own detail list.
            if (Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text) > 0)
            {
                // Self, family with senior citizen
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson objSch80DInsDtlsJson in objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls)
                {
                    if (i >= this.spr80DHealthIns1b_Sheet1.RowCount - 1)
                    {
                        var sheetView = this.spr80DHealthIns1b_Sheet1;
                        sheetView.RowCount += 1;
                    }

                    this.spr80DHealthIns1b_Sheet1.Cells[i, 0].Text = objSch80DInsDtlsJson.InsurerName;
                    this.spr80DHealthIns1b_Sheet1.Cells[i, 1].Text = objSch80DInsDtlsJson.PolicyNo;
                    this.spr80DHealthIns1b_Sheet1.Cells[i, 2].Text = Conversions.ToString(objSch80DInsDtlsJson.HealthInsAmt);

                    i = checked(i + 1);
                }

                this.txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments);
            }

            i = 0;
            // This block follows the same gate-fill-overwrite order for the parents grid and the
            // parents text box.
            if (Conversion.Val(this.txtHlthInsPremParents.Text) > 0)
            {
                // Parents
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson objSch80DInsDtlsJson in objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls)
                {
                    if (i >= this.spr80DHealthIns2a_Sheet1.RowCount - 1)
                    {
                        var sheetView = this.spr80DHealthIns2a_Sheet1;
                        sheetView.RowCount += 1;
                    }

                    this.spr80DHealthIns2a_Sheet1.Cells[i, 0].Text = objSch80DInsDtlsJson.InsurerName;
                    this.spr80DHealthIns2a_Sheet1.Cells[i, 1].Text = objSch80DInsDtlsJson.PolicyNo;
                    this.spr80DHealthIns2a_Sheet1.Cells[i, 2].Text = Conversions.ToString(objSch80DInsDtlsJson.HealthInsAmt);

                    i = checked(i + 1);
                }

                this.txtHlthInsPremParents.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments);
            }

            i = 0;
            // This block follows the same order for the senior-citizen parents grid, and it also
            // dereferences the JSON chain without null checks.
            if (Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text) > 0)
            {
                // Senior citizen parents
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson objSch80DInsDtlsJson in objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls)
                {
                    if (i >= this.spr80DHealthIns2b_Sheet1.RowCount - 1)
                    {
                        var sheetView = this.spr80DHealthIns2b_Sheet1;
                        sheetView.RowCount += 1;
                    }

                    this.spr80DHealthIns2b_Sheet1.Cells[i, 0].Text = objSch80DInsDtlsJson.InsurerName;
                    this.spr80DHealthIns2b_Sheet1.Cells[i, 1].Text = objSch80DInsDtlsJson.PolicyNo;
                    this.spr80DHealthIns2b_Sheet1.Cells[i, 2].Text = Conversions.ToString(objSch80DInsDtlsJson.HealthInsAmt);

                    i = checked(i + 1);
                }

                this.txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(objJSon.ITR.ITR2.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments);
            }

            // Step 3: Fill the 80E tab

            i = 0;
            // Unlike 80D, the 80E import is gated on the JSON: both Schedule80E and its detail
            // list must be non-null.
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80E) && !Information.IsNothing(objJSon.ITR.ITR2.Schedule80E.Schedule80EDtls))
            {
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson objSch80EDtlsJson in objJSon.ITR.ITR2.Schedule80E.Schedule80EDtls)
                {
                    if (i >= this.sprInt80E_Sheet1.RowCount - 1)
                    {
                        var sheetView = this.sprInt80E_Sheet1;
                        sheetView.RowCount += 1;
                    }

                    // LoanTknFrom goes in through Value, and the remaining fields are written as
                    // text.
                    this.sprInt80E_Sheet1.Cells[i, 0].Value = objSch80EDtlsJson.LoanTknFrom;
                    this.sprInt80E_Sheet1.Cells[i, 1].Text = objSch80EDtlsJson.BankOrInstnName;
                    this.sprInt80E_Sheet1.Cells[i, 2].Text = objSch80EDtlsJson.LoanAccNoOfBankOrInstnRefNo;
                    // The date cell is written only when IsDate accepts the JSON string; otherwise
                    // column 3 keeps whatever it already held. An accepted date is parsed with
                    // Conversions.ToDate and written day first as dd/MM/yyyy.
                    if (Information.IsDate(objSch80EDtlsJson.DateofLoan))
                    {
                        this.sprInt80E_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(objSch80EDtlsJson.DateofLoan), "dd/MM/yyyy");
                    }
                    this.sprInt80E_Sheet1.Cells[i, 4].Text = Conversions.ToString(objSch80EDtlsJson.TotalLoanAmt);
                    this.sprInt80E_Sheet1.Cells[i, 5].Text = Conversions.ToString(objSch80EDtlsJson.LoanOutstndngAmt);
                    this.sprInt80E_Sheet1.Cells[i, 6].Text = Conversions.ToString(objSch80EDtlsJson.Interest80E);

                    i = checked(i + 1);
                }

                // The handler is called only when both the schedule and its list exist, after all
                // rows are written.
                this.sprInt80E_Change(null, null);
            }

            // Step 4: Fill the 80EE tab

            i = 0;
            // 80EE uses the same seven-column layout and the same spare-row rule as 80E, with
            // Interest80EE in column 6.
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80EE) && !Information.IsNothing(objJSon.ITR.ITR2.Schedule80EE.Schedule80EEDtls))
            {
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson objSch80EEDtlsJson in objJSon.ITR.ITR2.Schedule80EE.Schedule80EEDtls)
                {
                    if (i >= this.sprInt80EE_Sheet1.RowCount - 1)
                    {
                        var sheetView = this.sprInt80EE_Sheet1;
                        sheetView.RowCount += 1;
                    }

                    // The column order matches the 80E grid, so an edit to one layout usually has
                    // a counterpart here.
                    this.sprInt80EE_Sheet1.Cells[i, 0].Value = objSch80EEDtlsJson.LoanTknFrom;
                    this.sprInt80EE_Sheet1.Cells[i, 1].Text = objSch80EEDtlsJson.BankOrInstnName;
                    this.sprInt80EE_Sheet1.Cells[i, 2].Text = objSch80EEDtlsJson.LoanAccNoOfBankOrInstnRefNo;
                    if (Information.IsDate(objSch80EEDtlsJson.DateofLoan))
                    {
                        this.sprInt80EE_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(objSch80EEDtlsJson.DateofLoan), "dd/MM/yyyy");
                    }
                    this.sprInt80EE_Sheet1.Cells[i, 4].Text = Conversions.ToString(objSch80EEDtlsJson.TotalLoanAmt);
                    this.sprInt80EE_Sheet1.Cells[i, 5].Text = Conversions.ToString(objSch80EEDtlsJson.LoanOutstndngAmt);
                    this.sprInt80EE_Sheet1.Cells[i, 6].Text = Conversions.ToString(objSch80EEDtlsJson.Interest80EE);

                    i = checked(i + 1);
                }

                this.sprInt80EE_Change(null, null);
            }

            // Step 5: Fill the 80EEA tab

            i = 0;

            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80EEA))
            {
                // The stamp value is set whenever Schedule80EEA exists, even without a detail
                // list. Conversion.Val turns it into a double first, so a value with no leading
                // number becomes 0 before it is written back as text.
                this.txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.Schedule80EEA.PropStmpDtyVal));

                if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80EEA.Schedule80EEADtls))
                {
                    // The rows use the same seven-column layout as 80E and 80EE, with
                    // Interest80EEA in column 6.
                    foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson objSch80EEADtlsJson in objJSon.ITR.ITR2.Schedule80EEA.Schedule80EEADtls)
                    {
                        if (i >= this.sprInt80EEA_Sheet1.RowCount - 1)
                        {
                            var sheetView = this.sprInt80EEA_Sheet1;
                            sheetView.RowCount += 1;
                        }

                        this.sprInt80EEA_Sheet1.Cells[i, 0].Value = objSch80EEADtlsJson.LoanTknFrom;
                        this.sprInt80EEA_Sheet1.Cells[i, 1].Text = objSch80EEADtlsJson.BankOrInstnName;
                        this.sprInt80EEA_Sheet1.Cells[i, 2].Text = objSch80EEADtlsJson.LoanAccNoOfBankOrInstnRefNo;
                        if (Information.IsDate(objSch80EEADtlsJson.DateofLoan))
                        {
                            this.sprInt80EEA_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(objSch80EEADtlsJson.DateofLoan), "dd/MM/yyyy");
                        }
                        this.sprInt80EEA_Sheet1.Cells[i, 4].Text = Conversions.ToString(objSch80EEADtlsJson.TotalLoanAmt);
                        this.sprInt80EEA_Sheet1.Cells[i, 5].Text = Conversions.ToString(objSch80EEADtlsJson.LoanOutstndngAmt);
                        this.sprInt80EEA_Sheet1.Cells[i, 6].Text = Conversions.ToString(objSch80EEADtlsJson.Interest80EEA);

                        i = checked(i + 1);
                    }

                    // Here the change handler sits inside the detail-list check, so it does not
                    // run when only the stamp value was imported.
                    this.sprInt80EEA_Change(null, null);
                }
            }

            // Step 6: Fill the 80EEB grid

            i = 0;

            // 80EEB is gated on both the schedule and its detail list, like 80E and 80EE.
            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80EEB) && !Information.IsNothing(objJSon.ITR.ITR2.Schedule80EEB.Schedule80EEBDtls))
            {
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson objSch80EEBDtlsJson in objJSon.ITR.ITR2.Schedule80EEB.Schedule80EEBDtls)
                {
                    if (i >= this.sprInt80EEB_Sheet1.RowCount - 1)
                    {
                        var sheetView = this.sprInt80EEB_Sheet1;
                        sheetView.RowCount += 1;
                    }

                    this.sprInt80EEB_Sheet1.Cells[i, 0].Value = objSch80EEBDtlsJson.LoanTknFrom;
                    this.sprInt80EEB_Sheet1.Cells[i, 1].Text = objSch80EEBDtlsJson.BankOrInstnName;
                    this.sprInt80EEB_Sheet1.Cells[i, 2].Text = objSch80EEBDtlsJson.LoanAccNoOfBankOrInstnRefNo;
                    if (Information.IsDate(objSch80EEBDtlsJson.DateofLoan))
                    {
                        this.sprInt80EEB_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(objSch80EEBDtlsJson.DateofLoan), "dd/MM/yyyy");
                    }
                    this.sprInt80EEB_Sheet1.Cells[i, 4].Text = Conversions.ToString(objSch80EEBDtlsJson.TotalLoanAmt);
                    this.sprInt80EEB_Sheet1.Cells[i, 5].Text = Conversions.ToString(objSch80EEBDtlsJson.LoanOutstndngAmt);
                    this.sprInt80EEB_Sheet1.Cells[i, 6].Text = Conversions.ToString(objSch80EEBDtlsJson.Interest80EEB);
                    // Only the 80EEB grid has an eighth column, the vehicle registration number,
                    // which is written as text.
                    this.sprInt80EEB_Sheet1.Cells[i, 7].Text = objSch80EEBDtlsJson.VehicleRegNo;

                    i = checked(i + 1);
                }

                this.sprInt80EEB_Change(null, null);
            }

            // Step 7: Fill the 80C Tab

            i = 0;

            if (!Information.IsNothing(objJSon.ITR.ITR2.Schedule80C) && !Information.IsNothing(objJSon.ITR.ITR2.Schedule80C.Schedule80CDtls))
            {
                // Each 80C entry fills one row of two columns and keeps the one-spare-row growth
                // rule.
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson objSch80CDtlsJson in objJSon.ITR.ITR2.Schedule80C.Schedule80CDtls)
                {
                    if (i >= this.spr80CDetails_Sheet1.RowCount - 1)
                    {
                        var sheetView = this.spr80CDetails_Sheet1;
                        sheetView.RowCount += 1;
                    }

                    // The amount is converted to text for column 0, and the identification number
                    // goes into column 1.
                    this.spr80CDetails_Sheet1.Cells[i, 0].Text = Conversions.ToString(objSch80CDtlsJson.Amount);
                    this.spr80CDetails_Sheet1.Cells[i, 1].Text = objSch80CDtlsJson.IdentificationNo;

                    i = checked(i + 1);
                }

                // The handler runs once, after every 80C row is in place.
                this.spr80CDetails_Change(null, null);
            }
        }

        //VDA Check for JSON import
        private void ImportScheduleVDA(ref BriteRex.API21.ITR2_25MainJson objJSon)
        {
            // Fill the VDA Grid from JSON

            short i = 0;

            // Rows are written only when both ScheduleVDA and its detail list exist.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleVDA) && !Information.IsNothing(objJSon.ITR.ITR2.ScheduleVDA.ScheduleVDADtls))
            {
                // Entries are taken in list order, with entry n landing in row n.
                foreach (BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleVDAJson.ScheduleVDADtlsJson objSchVDADtls in objJSon.ITR.ITR2.ScheduleVDA.ScheduleVDADtls)
                {
                    // Add a row if the row count doesn't suffice
                    if (i >= this.sprVDA_Sheet1.RowCount)
                    {
                        // As in the 112A grid, growth starts only when i reaches RowCount, so no
                        // spare row is left.
                        var sheetView = this.sprVDA_Sheet1;
                        sheetView.RowCount += 1;
                    }
                    // Each date is written only when IsDate accepts it, formatted day first as
                    // dd/MM/yyyy. A rejected date leaves its cell unchanged.
                    if (Information.IsDate(objSchVDADtls.DateofAcquisition))
                    {
                        this.sprVDA_Sheet1.Cells[(int)i, 0].Text = Strings.Format(Conversions.ToDate(objSchVDADtls.DateofAcquisition), "dd/MM/yyyy");
                    }
                    if (Information.IsDate(objSchVDADtls.DateofTransfer))
                    {
                        this.sprVDA_Sheet1.Cells[(int)i, 1].Text = Strings.Format(Conversions.ToDate(objSchVDADtls.DateofTransfer), "dd/MM/yyyy");
                    }
                    // CompareString with false does a binary comparison, so only the exact
                    // uppercase code CG sets the label in column 2. Any other code, including
                    // lowercase cg, leaves the cell as it was.
                    if (Operators.CompareString(objSchVDADtls.HeadUndIncTaxed, "CG", false) == 0)
                    {
                        this.sprVDA_Sheet1.Cells[(int)i, 2].Text = "CG:Capital Gain";
                    }
                    // Cost, consideration received and income are passed through Value without
                    // conversion.
                    this.sprVDA_Sheet1.Cells[(int)i, 3].Value = objSchVDADtls.AcquisitionCost;
                    this.sprVDA_Sheet1.Cells[(int)i, 4].Value = objSchVDADtls.ConsidReceived;
                    this.sprVDA_Sheet1.Cells[(int)i, 5].Value = objSchVDADtls.IncomeFromVDA;

                    i = (short)(i + 1);
                }

                // The total comes straight from the JSON rather than from summing the rows, and it
                // is set only when the schedule and its list exist.
                this.txttotVDA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleVDA.TotIncCapGain);
            }

            // This call sits outside the if, so the VDA grid's change handler runs even when the
            // JSON carries no VDA schedule.
            this.sprVDA_Change(null, null);
        }
    }
}
