/*
 * Loads an ITR-7 return object into the form's spreadsheet grids and text boxes, and handles
 * toolbar tooltips, the upload button and several grid events. The import methods each read one
 * part of the return, write its values into fixed cells, and then call the matching sheet's Change
 * handler directly with null arguments, so that handler runs once on the freshly filled rows. The
 * import loops in the TDS, TCS and challan sections share the form-level counter i as their row
 * index, and each loop resets it to zero before starting. The grid handlers split "code - text"
 * picks into two cells, add rows on demand, and total the tax-relief sheet into text boxes.
 */
namespace ElveTra
{
    public partial class frmITR7U_24 : global::System.Windows.Forms.Form
    {
        /// <summary>
        /// Writes seven fields into column 1, rows 0 to 6, of the 115BBI sheet, one field per row,
        /// then runs that sheet's change logic once. The argument is passed by ref but is only
        /// read.
        /// </summary>
        private void ImportSchedule115BBI(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            spr115BBI_Sheet1.Cells[0, 1].Value = ITR7.Schedule115BBI.DeemedIncSec1023C_113;
            spr115BBI_Sheet1.Cells[1, 1].Value = ITR7.Schedule115BBI.DeemedIncSec111B;
            spr115BBI_Sheet1.Cells[2, 1].Value = ITR7.Schedule115BBI.IncDeemedSec131c;
            spr115BBI_Sheet1.Cells[3, 1].Value = ITR7.Schedule115BBI.IncNotExemptSec131d;
            spr115BBI_Sheet1.Cells[4, 1].Value = ITR7.Schedule115BBI.IncNotExcludedSec111c;
            spr115BBI_Sheet1.Cells[5, 1].Value = ITR7.Schedule115BBI.IncAccInExcess;
            spr115BBI_Sheet1.Cells[6, 1].Value = ITR7.Schedule115BBI.Total;
            // Called directly with null sender and args so the handler's logic runs once after the
            // bulk assignment.
            spr115BBI_Change(null, null);
        }
        /// <summary>
        /// Fills the advance-tax challan sheet, the two TDS sheets and the TCS sheet in that order,
        /// then sets the total text boxes. Each section is skipped when its schedule or its row
        /// list is null, yet its Change handler still runs afterwards. Rows are written from index
        /// 0 upward, so rows already in a sheet are overwritten, not appended to.
        /// </summary>
        private void ImportSchedule_IT_TDS2_TDS3_TCS(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            // Schedule-IT
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleIT) && !Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleIT.TaxPayment))
            {
                // i is the form-level counter, not a local, so each section must reset it before
                // writing its rows.
                i = 0;
                foreach (var Challan in ITR7.ScheduleIT.TaxPayment)
                {
                    // The test uses the list's total Count, not i, so it gives the same answer on
                    // every pass: with 5 challans and RowCount 4, 5 >= 3 holds each time and the
                    // sheet gains 5 rows, ending at 9.
                    if (ITR7.ScheduleIT.TaxPayment.Count >= sprAdvanceTax_Sheet1.RowCount - 1)
                    {
                        var withBlock = sprAdvanceTax_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 1;
                    }

                    sprAdvanceTax_Sheet1.Cells[i, 1].Value = Challan.BSRCode;
                    // The deposit date is written only when IsDate accepts it; otherwise column 2
                    // keeps whatever it held.
                    if (Microsoft.VisualBasic.Information.IsDate(Challan.DateDep))
                    {
                        // Converts to a DateTime and writes it back as day/month/four-digit year
                        // text.
                        sprAdvanceTax_Sheet1.Cells[i, 2].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(Challan.DateDep), "dd/MM/yyyy");
                    }

                    sprAdvanceTax_Sheet1.Cells[i, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Challan.SrlNoOfChaln);
                    sprAdvanceTax_Sheet1.Cells[i, 4].Value = Challan.Amt;
                    i += 1;
                }
            }

            // Runs even when ScheduleIT or its TaxPayment list is null, so the sheet's change
            // logic always sees the current rows.
            sprAdvanceTax_Change(null, null);

            // Schedule-TDS2
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleTDS2))
            {
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleTDS2.TDSOthThanSalaryDtls))
                {
                    i = 0;
                    foreach (var TDSonSalaryRow in ITR7.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        // Same whole-list test as the challan loop, so when it holds the sheet
                        // grows by one row for every element.
                        if (ITR7.ScheduleTDS2.TDSOthThanSalaryDtls.Count >= sprTDS16A_Sheet1.RowCount - 1)
                        {
                            var withBlock1 = sprTDS16A_Sheet1;
                            withBlock1.RowCount = withBlock1.RowCount + 1;
                        }

                        // The credit-name code maps to a display label: "S" and "O" get labelled
                        // text, and any other value, null included, clears column 0. CompareString
                        // with false is a case-sensitive, binary comparison.
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TDSonSalaryRow.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TDSonSalaryRow.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "";
                        }

                        // Optional identity fields are written only when present, so a null leaves
                        // the cell unchanged.
                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonSalaryRow.PANofOtherPerson))
                        {
                            sprTDS16A_Sheet1.Cells[i, 1].Text = TDSonSalaryRow.PANofOtherPerson;
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonSalaryRow.AadhaarOfOtherPerson))
                        {
                            sprTDS16A_Sheet1.Cells[i, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSonSalaryRow.AadhaarOfOtherPerson);
                        }

                        sprTDS16A_Sheet1.Cells[i, 3].Text = TDSonSalaryRow.TANOfDeductor;
                        // The deduction year in column 4 is written only when a brought-forward
                        // amount exists, since both come from the same guard.
                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonSalaryRow.BroughtFwdTDSAmt))
                        {
                            sprTDS16A_Sheet1.Cells[i, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSonSalaryRow.DeductedYr);
                            sprTDS16A_Sheet1.Cells[i, 5].Value = TDSonSalaryRow.BroughtFwdTDSAmt;
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonSalaryRow.TaxDeductCreditDtls.TaxDeductedOwnHands))
                        {
                            sprTDS16A_Sheet1.Cells[i, 6].Value = TDSonSalaryRow.TaxDeductCreditDtls.TaxDeductedOwnHands;
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonSalaryRow.TaxDeductCreditDtls.TaxDeductedIncome))
                        {
                            sprTDS16A_Sheet1.Cells[i, 7].Value = TDSonSalaryRow.TaxDeductCreditDtls.TaxDeductedIncome;
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonSalaryRow.TaxDeductCreditDtls.TaxDeductedTDS))
                        {
                            sprTDS16A_Sheet1.Cells[i, 8].Value = TDSonSalaryRow.TaxDeductCreditDtls.TaxDeductedTDS;
                        }

                        // Column 9 is written without a null check, unlike the other deducted and
                        // claimed amounts around it.
                        sprTDS16A_Sheet1.Cells[i, 9].Value = TDSonSalaryRow.TaxDeductCreditDtls.TaxClaimedOwnHands;
                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonSalaryRow.TaxDeductCreditDtls.TaxClaimedIncome))
                        {
                            sprTDS16A_Sheet1.Cells[i, 10].Value = TDSonSalaryRow.TaxDeductCreditDtls.TaxClaimedIncome;
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonSalaryRow.TaxDeductCreditDtls.TaxClaimedTDS))
                        {
                            sprTDS16A_Sheet1.Cells[i, 11].Value = TDSonSalaryRow.TaxDeductCreditDtls.TaxClaimedTDS;
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonSalaryRow.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN))
                        {
                            sprTDS16A_Sheet1.Cells[i, 12].Text = TDSonSalaryRow.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        }

                        sprTDS16A_Sheet1.Cells[i, 13].Value = TDSonSalaryRow.GrossAmount;
                        sprTDS16A_Sheet1.Cells[i, 14].Value = TDSonSalaryRow.HeadOfIncome;
                        sprTDS16A_Sheet1.Cells[i, 15].Value = TDSonSalaryRow.AmtCarriedFwd;
                        i += 1;
                    }
                }

                // The total comes from the schedule object, not from summing the imported rows.
                txtTDS16A.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR7.ScheduleTDS2.TotalTDSonOthThanSals);
            }

            sprTDS16A_Change(null, null);

            // Schedule-TDS26QB
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleTDS3))
            {
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleTDS3.TDS3onOthThanSalDtls))
                {
                    i = 0;
                    foreach (var TDSonPropSellRow in ITR7.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        // Mirrors the TDS2 loop, but this sheet has one extra column (buyer/tenant
                        // PAN and Aadhaar at 3 and 4), so every later column sits one place to the
                        // right.
                        if (ITR7.ScheduleTDS3.TDS3onOthThanSalDtls.Count >= sprTDS26QB_Sheet1.RowCount - 1)
                        {
                            var withBlock2 = sprTDS26QB_Sheet1;
                            withBlock2.RowCount = withBlock2.RowCount + 1;
                        }

                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TDSonPropSellRow.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TDSonPropSellRow.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonPropSellRow.PANofOtherPerson))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 1].Text = TDSonPropSellRow.PANofOtherPerson;
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonPropSellRow.AadhaarOfOtherPerson))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSonPropSellRow.AadhaarOfOtherPerson);
                        }

                        sprTDS26QB_Sheet1.Cells[i, 3].Text = TDSonPropSellRow.PANOfBuyerTenant;
                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonPropSellRow.AadhaarOfBuyerTenant))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSonPropSellRow.AadhaarOfBuyerTenant);
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonPropSellRow.BroughtFwdTDSAmt))
                        {
                            // As in the TDS2 loop, the year is guarded by the brought-forward
                            // amount, not by the year itself.
                            sprTDS26QB_Sheet1.Cells[i, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSonPropSellRow.DeductedYr);
                            sprTDS26QB_Sheet1.Cells[i, 6].Value = TDSonPropSellRow.BroughtFwdTDSAmt;
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonPropSellRow.TaxDeductCreditDtls.TaxDeductedOwnHands))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 7].Value = TDSonPropSellRow.TaxDeductCreditDtls.TaxDeductedOwnHands;
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonPropSellRow.TaxDeductCreditDtls.TaxDeductedIncome))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 8].Value = TDSonPropSellRow.TaxDeductCreditDtls.TaxDeductedIncome;
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonPropSellRow.TaxDeductCreditDtls.TaxDeductedTDS))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 9].Value = TDSonPropSellRow.TaxDeductCreditDtls.TaxDeductedTDS;
                        }

                        sprTDS26QB_Sheet1.Cells[i, 10].Value = TDSonPropSellRow.TaxDeductCreditDtls.TaxClaimedOwnHands;
                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonPropSellRow.TaxDeductCreditDtls.TaxClaimedIncome))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 11].Value = TDSonPropSellRow.TaxDeductCreditDtls.TaxClaimedIncome;
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonPropSellRow.TaxDeductCreditDtls.TaxClaimedTDS))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 12].Value = TDSonPropSellRow.TaxDeductCreditDtls.TaxClaimedTDS;
                        }

                        if (!Microsoft.VisualBasic.Information.IsNothing(TDSonPropSellRow.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 13].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TDSonPropSellRow.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN);
                        }

                        sprTDS26QB_Sheet1.Cells[i, 14].Value = TDSonPropSellRow.GrossAmount;
                        sprTDS26QB_Sheet1.Cells[i, 15].Value = TDSonPropSellRow.HeadOfIncome;
                        sprTDS26QB_Sheet1.Cells[i, 16].Value = TDSonPropSellRow.AmtCarriedFwd;
                        i += 1;
                    }
                }

                txtSellerTDS.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR7.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }

            // Runs whether or not ScheduleTDS3 was present.
            sprTDS26QB_Change(null, null);

            // ScheduleTCS
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleTCS))
            {
                // Here i is reset before the TCSDetails null check, so it is zero even if the list
                // is missing.
                i = 0;

                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.ScheduleTCS.TCSDetails))
                {
                    foreach (var TCSDetailsRow in ITR7.ScheduleTCS.TCSDetails)
                    {
                        // Unlike the TDS loops, this compares the running index i, so a row is
                        // added only when writing would reach the last row. With RowCount 3, rows
                        // are added before i = 2, 3 and so on.
                        if (i >= sprTCS_Sheet1.RowCount - 1)
                        {
                            var withBlock3 = sprTCS_Sheet1;
                            withBlock3.RowCount = withBlock3.RowCount + 1;
                        }

                        // This mapping has no else branch, so any code other than "S" or "O"
                        // leaves column 0 as it was. The "O" label also differs from the TDS
                        // sheets' wording.
                        if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TCSDetailsRow.EmployerOrDeductorOrCollectDetl.TCSCreditName, "S", false) == 0)
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(TCSDetailsRow.EmployerOrDeductorOrCollectDetl.TCSCreditName, "O", false) == 0)
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "O - Other Person";
                        }

                        sprTCS_Sheet1.Cells[i, 1].Text = TCSDetailsRow.EmployerOrDeductorOrCollectDetl.TAN;
                        sprTCS_Sheet1.Cells[i, 2].Text = TCSDetailsRow.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
                        if (!Microsoft.VisualBasic.Information.IsNothing(TCSDetailsRow.DeductedYr) && Microsoft.VisualBasic.Conversion.Val(TCSDetailsRow.DeductedYr) > 0d)
                        {
                            sprTCS_Sheet1.Cells[i, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TCSDetailsRow.DeductedYr);
                        }

                        sprTCS_Sheet1.Cells[i, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TCSDetailsRow.DeductedYr);
                        sprTCS_Sheet1.Cells[i, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TCSDetailsRow.BroughtFwdTCSAmt);
                        sprTCS_Sheet1.Cells[i, 5].Value = TCSDetailsRow.TCSCurrFYDtls.TCSAmtCollOwnHands;
                        sprTCS_Sheet1.Cells[i, 6].Value = TCSDetailsRow.TCSCurrFYDtls.TCSAmtCollOthrHands;
                        sprTCS_Sheet1.Cells[i, 7].Value = TCSDetailsRow.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
                        // Reads through nested objects with no null checks, so each detail object
                        // along the path must be set.
                        sprTCS_Sheet1.Cells[i, 8].Value = TCSDetailsRow.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
                        sprTCS_Sheet1.Cells[i, 9].Text = TCSDetailsRow.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
                        sprTCS_Sheet1.Cells[i, 10].Value = TCSDetailsRow.AmtCarriedFwd;
                        i += 1;
                    }
                }

                // As with the TDS totals, the figure is copied from the schedule, not computed
                // from the rows.
                txtTotalTCS.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR7.ScheduleTCS.TotalSchTCS);
            }

            sprTCS_Change(null, null);
        }
        /// <summary>
        /// Copies the signer's name, father's name, PAN, capacity, date and place into the
        /// verification controls. Nothing is written when Verification is null.
        /// </summary>
        private void ImportVerification(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.Verification))
            {
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.Verification.Declaration))
                {
                    txtFullName.Text = ITR7.Verification.Declaration.AssesseeVerName;
                    txtFatherName.Text = ITR7.Verification.Declaration.FatherName;
                    txtVerfPAN.Text = ITR7.Verification.Declaration.AssesseeVerPAN;
                    // Each of the six known capacity codes maps to a fixed combo index from 0 to
                    // 5. Any other code, or null, leaves the current selection unchanged, so the
                    // combo's item order must stay in step with this list.
                    string Capacity = ITR7.Verification.Declaration.Capacity;
                    if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(Capacity, "MD", false) == 0)
                    {
                        cboCapacity.SelectedIndex = 0;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(Capacity, "DR", false) == 0)
                    {
                        cboCapacity.SelectedIndex = 1;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(Capacity, "PO", false) == 0)
                    {
                        cboCapacity.SelectedIndex = 2;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(Capacity, "CE", false) == 0)
                    {
                        cboCapacity.SelectedIndex = 3;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(Capacity, "OT", false) == 0)
                    {
                        cboCapacity.SelectedIndex = 4;
                    }
                    else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(Capacity, "RE", false) == 0)
                    {
                        cboCapacity.SelectedIndex = 5;
                    }
                }

                // The date is written only when it is non-null and parses as a date, and it uses
                // the same day/month/year format as the challan dates.
                if (!Microsoft.VisualBasic.Information.IsNothing(ITR7.Verification.Date) && Microsoft.VisualBasic.Information.IsDate(ITR7.Verification.Date))
                {
                    mskDate.Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(ITR7.Verification.Date), "dd/MM/yyyy");
                }

                // Place is assigned even when Declaration was null, because it sits outside that
                // inner check.
                txtVerfPlace.Text = ITR7.Verification.Place;
            }
        }
        /// <summary>
        /// The MouseEnter handlers reset their control's tooltip text each time the pointer enters.
        /// The bracketed key in each text is only display text.
        /// </summary>
        private void PicFillFrmComputation_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        /// <summary>
        /// The handler's name and its tooltip target differ: the text is set on PicGenerateJson.
        /// </summary>
        private void PicGenerateXML_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateJson, "Generate json [F6]");
        }

        private void PicImportXML_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import json File [F10]");
        }

        /// <summary>
        /// Uses MouseHover, not MouseEnter, so the tooltip text is set only once the pointer rests
        /// on the control.
        /// </summary>
        private void PicNonEReturnAckno_MouseHover(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
        }

        private void PicPreview_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicSave, "Save [F3]");
        }

        /// <summary>
        /// When the checkbox is ticked, the upload form is shown and brought forward. Otherwise a
        /// new BackgroundWorker is created on each click and runs the login work off the UI thread,
        /// with its completion handler raised when it finishes.
        /// </summary>
        private void PicUploadReturn_Click(object sender, System.EventArgs e)
        {
            if (ChkuploadITR.Checked == true)
            {
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.Show();
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                var oDitLogin = new System.ComponentModel.BackgroundWorker();
                // Both handlers are attached before RunWorkerAsync, so the completion event cannot
                // fire with no handler attached.
                oDitLogin.DoWork += new System.ComponentModel.DoWorkEventHandler(bwDitLogin_DoWork);
                oDitLogin.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(bwDitLogin_RunWorkerCompleted);
                oDitLogin.RunWorkerAsync();
            }
        }

        private void PicUploadReturn_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }

        private void picValidateXML_MouseEnter(object sender, System.EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateJson, "Validate XML File With XML Validator [F7]");
        }

        /// <summary>
        /// When the user moves forward past the last cell, one row is inserted at NonEmptyRowCount,
        /// that is, right after the last row holding data rather than at the sheet's end.
        /// </summary>
        private void sprITR2SchdFSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        /// <summary>
        /// When a combo pick in column 0 reads as "code - text", it is split on the hyphen, the
        /// trimmed code goes back into column 0 and the trimmed text into column 1. For "AB -
        /// Name", column 0 becomes "AB" and column 1 "Name".
        /// </summary>
        private void sprITR2SchdFSI_ComboCloseUp1(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string mValue = "";
            if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                mValue = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
                // Split with a limit of -1 splits on every hyphen, so with "A - B - C" only "A"
                // and "B" are kept and "C" is dropped.
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Microsoft.VisualBasic.Strings.Trim(Microsoft.VisualBasic.Strings.Split(mValue, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Microsoft.VisualBasic.Strings.Trim(Microsoft.VisualBasic.Strings.Split(mValue, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Unlike the FSI sheet, this appends one row at the end of the sheet by raising RowCount.
        /// </summary>
        private void sprITR2SchdTR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                var withBlock = sprITR2SchdTR_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        /// <summary>
        /// Recomputes four totals from scratch on each change: each is reset to 0 and the rows up
        /// to NonEmptyRowCount are summed. Column 3 sums into the tax on foreign income, and column
        /// 4 into the relief.
        /// </summary>
        private void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotTaxOnFSI.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
            txtTxReliefUS90A.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
            txtTotIncDTAAppl.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
            txtTotIncDTANotAppl.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
            // This i is a loop-local that hides the form-level field of the same name, so the
            // field used by the import loops is not touched here.
            for (int i = 0, loopTo = sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                // AddObject adds Val of the box's current text to the cell's raw Value, so an
                // empty box counts as 0. Cells with 100 and 50 in column 3 give 150.
                txtTotTaxOnFSI.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.CompilerServices.Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[i, 3].Value));
                txtTxReliefUS90A.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.CompilerServices.Operators.AddObject(Microsoft.VisualBasic.Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                // The relief in column 4 is also split by the column 5 code. "90" or "90A" adds it
                // to the DTAA-applicable total, "91" adds it to the other total, and any other
                // code adds it to neither. The match is exact and case-sensitive.
                if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90", false) == 0 | Microsoft.VisualBasic.CompilerServices.Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90A", false) == 0)
                {
                    // Val on the cell value makes an empty or non-numeric cell count as 0 here,
                    // unlike the AddObject sums above.
                    txtTotIncDTAAppl.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtTotIncDTAAppl.Text) + Microsoft.VisualBasic.Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                }
                else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "91", false) == 0)
                {
                    txtTotIncDTANotAppl.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtTotIncDTANotAppl.Text) + Microsoft.VisualBasic.Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                }
            }
        }

        /// <summary>
        /// Same "code - text" split as the FSI sheet, applied to the row the combo closed on.
        /// </summary>
        private void sprITR2SchdTR_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string mValue = "";
            if (sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                mValue = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Microsoft.VisualBasic.Strings.Trim(Microsoft.VisualBasic.Strings.Split(mValue, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Microsoft.VisualBasic.Strings.Trim(Microsoft.VisualBasic.Strings.Split(mValue, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Repeats the split for the active row after any key press, so picks made from the
        /// keyboard are split too. Once split, column 0 holds no hyphen and later keys leave it
        /// alone.
        /// </summary>
        private void sprITR2SchdTR_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string mValue = "";
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                mValue = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Microsoft.VisualBasic.Strings.Trim(Microsoft.VisualBasic.Strings.Split(mValue, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Microsoft.VisualBasic.Strings.Trim(Microsoft.VisualBasic.Strings.Split(mValue, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Same split on key release, covering the case where the cell text changes between
        /// key-down and key-up.
        /// </summary>
        private void sprITR2SchdTR_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string mValue = "";
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                mValue = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Microsoft.VisualBasic.Strings.Trim(Microsoft.VisualBasic.Strings.Split(mValue, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Microsoft.VisualBasic.Strings.Trim(Microsoft.VisualBasic.Strings.Split(mValue, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }
    }
}
