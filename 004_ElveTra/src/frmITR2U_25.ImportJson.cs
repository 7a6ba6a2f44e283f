/*
 * Loads a saved ITR-2 return from a JSON file into this form. The file text is deserialized into
 * ITR2U_25MainJson and rejected with a message when it has no ITR2 node. Otherwise the object goes
 * by reference, in a fixed order, to the schedule import helpers, with the return-type combo's
 * SelectedIndexChanged handler detached while they run. The TDS and TCS sheet change handlers are
 * then run directly. The updated-return data (PartA_139_8A and PartB_ATI) is mapped onto the ITRU
 * controls and grids, with blank PAN, name and Aadhaar filled from the main form fields, in two
 * consecutive passes.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using FarPoint.Win;
using BriteRex.API21;
using Newtonsoft.Json;
using Microsoft.Win32;
using System.Security.Cryptography;
using Microsoft.VisualBasic.FileIO;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    { 
        /// <summary>
        /// Fills the whole form from one file in a single call. The schedule helpers run first,
        /// then the sheet handlers, then the PartA_139_8A and PartB_ATI mapping, so values written
        /// by the later steps take precedence over anything a helper put in the same ITRU controls.
        /// </summary>
        private void ImportFromJson(string strFileName) 
        {
            ITR2U_25MainJson ITR2JSON = new ITR2U_25MainJson();

            // The whole file is read and parsed in one step. A missing file or malformed JSON
            // raises from File.ReadAllText or JsonConvert, and nothing in this method catches it.
            // Text holding only null yields a null root, and ITR2JSON.ITR must be non-null for the
            // next check to run.
            ITR2JSON = JsonConvert.DeserializeObject<ITR2U_25MainJson>(System.IO.File.ReadAllText(strFileName));

            // Only a file with an ITR2 node is accepted. This return happens before the handler is
            // detached and before any control is written, so a rejected file leaves the form
            // unchanged and no handler needs re-attaching.
            if (Information.IsNothing(ITR2JSON.ITR.ITR2))
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-2 Json file.");
                return;
            }

            // Detached so that any change the helpers below make to cboReturnType does not run its
            // SelectedIndexChanged handler part-way through the import. It must be re-attached
            // after the helpers; an exception inside them would leave it detached.
            cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;

            // Each helper receives the same object by ref, so a helper may even replace the root,
            // and every later step then reads that replacement. Changing the order changes which
            // helper's writes come last where they touch the same controls.
            ImportPartA_GEN1(ref ITR2JSON);

            ImportPartB_TI_TTI_ESOP(ref ITR2JSON);

            ImportSchedule_Var_TRP_S_HP(ref ITR2JSON);

            ImportScheduleCGFor23(ref ITR2JSON);

            ImportSchedule112A_115AD(ref ITR2JSON);

            ImportScheduleVDA(ref ITR2JSON);
          
            ImportScheduleOS(ref ITR2JSON);

            ImportScheduleVIA_80D(ref ITR2JSON);

            ImportScheduleCYLA(ref ITR2JSON);

            ImportScheduleBFLA(ref ITR2JSON);

            ImportScheduleCFL(ref ITR2JSON);

            ImportSchedule80G_80GGA(ref ITR2JSON);

            ImportScheduleAMT(ref ITR2JSON);

            ImportScheduleSPI_SI_PTI_EI_IT_TDS_1_2_3(ref ITR2JSON);

            ImportScheduleFA(ref ITR2JSON);

            ImportSchedule5A2014(ref ITR2JSON);

            ImportScheduleFSI_TR(ref ITR2JSON);

            ImportScheduleAL(ref ITR2JSON);

            ImportScheduleHRA_80C_80D_80E(ref ITR2JSON);

            // The four TDS and TCS sheet handlers are called directly with a synthetic
            // ChangeEventArgs for row 0, column 0, so their logic runs once over the freshly
            // imported rows without any user edit.
            sprTDS16_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS16), 0, 0));

            sprTDS16A_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));

            sprTDS26QB_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));

            sprTCS_Change(new object(), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));

            // Re-attached only after all helpers and sheet handlers have finished, so later user
            // changes to the return type reach the handler again.
            cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;

            // intRow is the next grid row to write. It is reset to 0 before each grid, so every
            // grid is filled from its top row, overwriting earlier contents row by row.
            int intRow = 0;

            // Without a PartA_139_8A node, none of the controls in this block are touched and they
            // keep their previous values, apart from the PAN, name and Aadhaar fallbacks applied
            // further down.
            if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A))
            {
                mskITRUpan.Text = ITR2JSON.ITR.ITR2.PartA_139_8A.PAN;
                txtITRUAssesseeName.Text = Strings.Trim(ITR2JSON.ITR.ITR2.PartA_139_8A.Name);
                txtITRUAdhaarNo.Text = ITR2JSON.ITR.ITR2.PartA_139_8A.AadhaarCardNo;
                txtITRUAdhaarId.Text = ITR2JSON.ITR.ITR2.PartA_139_8A.AadhaarEnrolmentId;

                // StrComp with CompareMethod.Binary matches only an exact uppercase "Y". VB string
                // comparison treats a null flag as empty, so "y", null or any other value shows
                // "No".
                if (Strings.StrComp(ITR2JSON.ITR.ITR2.PartA_139_8A.PreviouslyFiledForThisAY, "Y", CompareMethod.Binary) == 0)
                {
                    cboITRUAssyr.Text = "Yes";
                }
                else
                {
                    cboITRUAssyr.Text = "No";
                }

                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.PreviouslyFiledForThisAY_139_8A))
                    cboITRUField139.SelectedIndex = (int)Math.Round(Conversions.ToDouble(ITR2JSON.ITR.ITR2.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1);

                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.Applicable_139_8A))
                {
                    cboITRUITRType.Text = ITR2JSON.ITR.ITR2.PartA_139_8A.Applicable_139_8A.ITRForm;
                    txtITRUAck.Text = ITR2JSON.ITR.ITR2.PartA_139_8A.Applicable_139_8A.AcknowledgementNo;

                    // The filing date is re-rendered as day/month/year for the masked box.
                    // Conversions.ToDate throws if the text cannot be read as a date.
                    if (!Information.IsNothing((ITR2JSON.ITR.ITR2.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate)))
                        mskITRUDate.Text = Strings.Format(Conversions.ToDate(ITR2JSON.ITR.ITR2.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), "dd/MM/yyyy");
                }

                if (Strings.StrComp(ITR2JSON.ITR.ITR2.PartA_139_8A.LaidOutIn_139_8A, "Y", CompareMethod.Binary) == 0)
                {
                    cboITRUfill139.Text = "Yes";
                }
                else
                {
                    cboITRUfill139.Text = "No";
                }
                // Setting Text on the combo assigns the raw JSON value as is.
                cboITRUpdatingInc.Text = ITR2JSON.ITR.ITR2.PartA_139_8A.ITRFormUpdatingInc;
                intRow = 0;
                // Both UpdatingInc and its detail list must exist. Each reason goes into column 0
                // of the next row of the reasons grid.
                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.UpdatingInc) && !Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls))
                {
                    foreach (ITR2U_25MainJson.ITRJson.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson ReasonsLoopVariable in ITR2JSON.ITR.ITR2.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls)
                    {
                        var ReasonsItem = ReasonsLoopVariable;
                        // Keeps one spare row below the last written row. With RowCount 5 and
                        // intRow 4, 4 >= 4 holds, so RowCount becomes 6 before row 4 is written.
                        if (intRow >= sprITRUReasons_Sheet1.RowCount - 1)
                        {
                            SheetView argsheet = sprITRUReasons_Sheet1;
                            argsheet.RowCount += 1;
                        }
                        sprITRUReasons_Sheet1.Cells[intRow, 0].Value = ReasonsItem.ReasonsForUpdatingIncome;
                        intRow += 1;
                    }
                }
                // An empty string is skipped as well as null, so a blank value leaves the current
                // selection. Otherwise the same one-based conversion applies: "3" selects index 2.
                if (!Information.IsNothing((ITR2JSON.ITR.ITR2.PartA_139_8A.UpdatedReturnDuringPeriod)) && !Operators.ConditionalCompareObjectEqual(ITR2JSON.ITR.ITR2.PartA_139_8A.UpdatedReturnDuringPeriod, "", false))
                    cboITRUTaxReturn.SelectedIndex = (int)Math.Round(Conversions.ToDouble(ITR2JSON.ITR.ITR2.PartA_139_8A.UpdatedReturnDuringPeriod) - 1);

                // The Yes/No choice is set only when both the container and its
                // UnabsorbedDepreciation value are present.
                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL) && !Information.IsNothing((ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation)))
                {
                    if (Strings.StrComp(ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", CompareMethod.Binary) == 0)
                    {
                        cboITRUTaxcredit.Text = "Yes";
                    }
                    else
                    {
                        cboITRUTaxcredit.Text = "No";
                    }
                }
                intRow = 0;
                // Whenever the container exists, the flag is set again with the same "Y"-only
                // rule. A null value therefore shows "No" here.
                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL))
                {
                    if (Strings.StrComp(ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", CompareMethod.Binary) == 0)
                    {
                        cboITRUTaxcredit.Text = "Yes";
                    }
                    else
                    {
                        cboITRUTaxcredit.Text = "No";
                    }
                    if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UDYear))
                    {
                        // Each unabsorbed-depreciation year fills one row: the year in column 0,
                        // the return-filed flag in column 1 and the return type in column 2.
                        foreach (ITR2U_25MainJson.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson UnabsorbedLoopVariable in ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls)
                        {
                            var UnabsorbedItem = UnabsorbedLoopVariable;
                            // Same growth rule as the reasons grid, keeping a spare row after the
                            // last one written.
                            if (intRow >= sprITRUReturn_Sheet1.RowCount - 1)
                            {
                                SheetView argsheet1 = sprITRUReturn_Sheet1;
                                argsheet1.RowCount += 1;
                            }

                            sprITRUReturn_Sheet1.Cells[intRow, 0].Value = UnabsorbedItem.UnabsorbedDepreciationYear;
                            sprITRUReturn_Sheet1.Cells[intRow, 1].Value = UnabsorbedItem.ReturnFiledEffectFlg;
                            sprITRUReturn_Sheet1.Cells[intRow, 2].Value = UnabsorbedItem.ReturnType;
                            intRow += 1;
                        }
                    }
                }
            }

            // The PartB_ATI figures are mapped only when that node exists. Otherwise the boxes
            // keep whatever they held before the import.
            if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI))
            {
                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc))
                {
                    // Conversion.Val yields a double, taking the leading number in the value and 0
                    // when there is none. For example, "1500" shows as 1500 and a blank becomes 0.
                    txtITRUSal.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc.Salaries).ToString();
                    txtITRUHP.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc.IncomeFromHP).ToString();
                    txtITRUBP.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc.IncomeFromBP).ToString();
                    txtITRUCG.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc.IncomeFromCG).ToString();
                    txtITRUOS.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc.IncomeFromOS).ToString();
                    txtITRUTotHead.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc.Total).ToString();
                }
                txtITRUtotInconLastValidRet.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.LatestTotInc).ToString();

                txtITRUTotIncPartBTI.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.UpdatedTotInc).ToString();
                txtITRUAmtPayable.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.AmtPayable).ToString();
                txtITRUAmtRefundable.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.AmtRefundable).ToString();
                txtITRUAmtPayableonLastValidRet.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.LastAmtPayable).ToString();


                txtITRURefundClaimed.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.Refund).ToString();
                txtITRURefundIssue.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.TotRefund).ToString();


                txtITRU234F.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.FeeIncUS234F).ToString();

                txtITRURegularSA.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.RegAssessementTAX).ToString();
                txtITRUAggTaxLiaRefundIssue.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.AggrLiabilityRefund).ToString();
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.AggrLiabilityNoRefund).ToString();
                txtITRUAddiTaxLia.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.AddtnlIncTax).ToString();


                txtITRUNetAmtPayable.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.NetPayable).ToString();
                txtITRUTax140B.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.TaxUS140B).ToString();

                txtITRUTaxDue.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.TaxDue10_11).ToString();

                // Challan rows of the first tax-payment schedule, filled only when ScheduleIT1,
                // TaxPayment1 and its TaxPayments list are all present.
                intRow = 0;
                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT1) && !Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT1.TaxPayment1) && !Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments))
                {
                    foreach (ITR2U_25MainJson.ITRJson.PartB_ATIJson.TaxPaymentsJson PaymentsLoopVariable in ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments)
                    {
                        var PaymentsItem = PaymentsLoopVariable;
                        // Growth here depends on NonEmptyRowCount rather than RowCount. On an
                        // empty sheet the count is 0, so 0 >= −1 adds a row for the first item.
                        // Once row 0 is written the count becomes 1, and 1 >= 0 adds another. Each
                        // item therefore adds one row while the sheet fills from the top.
                        if (intRow >= sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1)
                        {
                            SheetView argsheet2 = sprITRUTxPayment_Sheet1;
                            argsheet2.RowCount += 1;
                        }
                        sprITRUTxPayment_Sheet1.Cells[intRow, 0].Text = PaymentsItem.BSRCode;

                        // A deposit date that cannot be read as a date leaves column 1 of that row
                        // untouched. A valid one is re-rendered day/month/year.
                        if (Information.IsDate(PaymentsItem.DateDep))
                            sprITRUTxPayment_Sheet1.Cells[intRow, 1].Text = Strings.Format(Conversions.ToDate(PaymentsItem.DateDep), "dd/MM/yyyy");

                        sprITRUTxPayment_Sheet1.Cells[intRow, 2].Value = PaymentsItem.SrlNoOfChaln;
                        sprITRUTxPayment_Sheet1.Cells[intRow, 3].Text = PaymentsItem.Amt.ToString();
                        intRow += 1;
                    }
                }
                // Runs the first payment grid's change handler with null sender and arguments,
                // once after all rows are written.
                sprITRUTxPayment_Change(null, null);

                intRow = 0;
                // The second tax-payment schedule uses the same column layout and growth rule,
                // applied to its own grid.
                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT2) && !Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT2.TaxPayment2) && !Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments))
                {
                    foreach (ITR2U_25MainJson.ITRJson.PartB_ATIJson.TaxPaymentsJson PaymentsLoopVariable in ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments)
                    {
                        var PaymentsItem = PaymentsLoopVariable;
                        if (intRow >= sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1)
                        {
                            SheetView argsheet3 = sprITRUTxPayment2_Sheet1;
                            argsheet3.RowCount += 1;
                        }
                        sprITRUTxPayment2_Sheet1.Cells[intRow, 0].Text = PaymentsItem.BSRCode;
                        if (Information.IsDate(PaymentsItem.DateDep))
                            sprITRUTxPayment2_Sheet1.Cells[intRow, 1].Text = Strings.Format(Conversions.ToDate(PaymentsItem.DateDep), "dd/MM/yyyy");
                        sprITRUTxPayment2_Sheet1.Cells[intRow, 2].Value = PaymentsItem.SrlNoOfChaln;
                        sprITRUTxPayment2_Sheet1.Cells[intRow, 3].Text = PaymentsItem.Amt.ToString();
                        intRow += 1;
                    }
                }
                // Same direct call for the second payment grid, after its rows are in place.
                sprITRUTxPayment2_Change(null, null);

                // The relief amount goes through Val like the other figures, so a missing value
                // shows 0.
                txtITRURelifamt.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.ReleifUS89).ToString();
            }

            // Fallbacks apply only when the JSON left a field empty. The PAN, Aadhaar number and
            // name then come from the main form's own fields.
            if (Strings.StrComp(mskITRUpan.Text, "", CompareMethod.Text) == 0)
                mskITRUpan.Text = txtPAN.Text;

            // The name is built from the trimmed first, middle and last names joined by single
            // spaces, and the result is trimmed so an empty first or last name leaves no edge
            // space.
            if (Strings.StrComp(txtITRUAssesseeName.Text, "", CompareMethod.Text) == 0)
                txtITRUAssesseeName.Text = Strings.Trim(Strings.Trim(txtFirstName.Text) + " " + Strings.Trim(txtMiddleName.Text) + " " + Strings.Trim(txtLastName.Text));

            if (Strings.StrComp(txtITRUAdhaarNo.Text, "", CompareMethod.Text) == 0)
                txtITRUAdhaarNo.Text = txtAadharNo.Text;

            // StartRow plays the role of intRow in this pass and is reset to 0 before each grid.
            int StartRow;

            // Second pass over PartA_139_8A with the same mapping. It runs after the fallbacks, so
            // a JSON PAN, name or Aadhaar number replaces any value the fallbacks copied from the
            // main form.
            if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A))
            {
                mskITRUpan.Text = ITR2JSON.ITR.ITR2.PartA_139_8A.PAN;
                txtITRUAssesseeName.Text = Strings.Trim(ITR2JSON.ITR.ITR2.PartA_139_8A.Name);
                txtITRUAdhaarNo.Text = ITR2JSON.ITR.ITR2.PartA_139_8A.AadhaarCardNo;
                txtITRUAdhaarId.Text = ITR2JSON.ITR.ITR2.PartA_139_8A.AadhaarEnrolmentId;

                if (Strings.StrComp(ITR2JSON.ITR.ITR2.PartA_139_8A.PreviouslyFiledForThisAY, "Y", CompareMethod.Binary) == 0)
                {
                    cboITRUAssyr.Text = "Yes";
                }
                else
                {
                    cboITRUAssyr.Text = "No";
                }

                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.PreviouslyFiledForThisAY_139_8A))
                    cboITRUField139.SelectedIndex = (int)Math.Round(Conversions.ToDouble(ITR2JSON.ITR.ITR2.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1);

                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.Applicable_139_8A))
                {
                    cboITRUITRType.Text = ITR2JSON.ITR.ITR2.PartA_139_8A.Applicable_139_8A.ITRForm;
                    txtITRUAck.Text = ITR2JSON.ITR.ITR2.PartA_139_8A.Applicable_139_8A.AcknowledgementNo;

                    if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate))
                        mskITRUDate.Text = Strings.Format(Conversions.ToDate(ITR2JSON.ITR.ITR2.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), "dd/MM/yyyy");
                }

                if (Strings.StrComp(ITR2JSON.ITR.ITR2.PartA_139_8A.LaidOutIn_139_8A, "Y", CompareMethod.Binary) == 0)
                {
                    cboITRUfill139.Text = "Yes";
                }
                else
                {
                    cboITRUfill139.Text = "No";
                }
                cboITRUpdatingInc.Text = ITR2JSON.ITR.ITR2.PartA_139_8A.ITRFormUpdatingInc;
                // The reasons grid is written again from row 0, so the same rows receive the same
                // values instead of being appended below.
                StartRow = 0;
                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.UpdatingInc) && !Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls))
                {
                    foreach (var ReasonsLoopVariable in ITR2JSON.ITR.ITR2.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls)
                    {
                        var ReasonsItem = ReasonsLoopVariable;
                        // Same spare-row rule: a row is added when StartRow reaches RowCount − 1.
                        if (StartRow >= sprITRUReasons_Sheet1.RowCount - 1)
                        {
                            SheetView argsheet4 = sprITRUReasons_Sheet1;
                            argsheet4.RowCount += 1;
                        }
                        sprITRUReasons_Sheet1.Cells[StartRow, 0].Value = ReasonsItem.ReasonsForUpdatingIncome;
                        StartRow += 1;
                    }
                }
                // Blank and null values are skipped, and "1" selects index 0.
                if (!Information.IsNothing((ITR2JSON.ITR.ITR2.PartA_139_8A.UpdatedReturnDuringPeriod)) && !Operators.ConditionalCompareObjectEqual(ITR2JSON.ITR.ITR2.PartA_139_8A.UpdatedReturnDuringPeriod, "", false))
                    cboITRUTaxReturn.SelectedIndex = (int)Math.Round(Conversions.ToDouble(ITR2JSON.ITR.ITR2.PartA_139_8A.UpdatedReturnDuringPeriod) - 1);

                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL) && !Information.IsNothing((ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation)))
                {
                    if (Strings.StrComp(ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", CompareMethod.Binary) == 0)
                    {
                        cboITRUTaxcredit.Text = "Yes";
                    }
                    else
                    {
                        cboITRUTaxcredit.Text = "No";
                    }
                }
                // The depreciation-year grid is rewritten from its first row, again with year,
                // flag and return type in columns 0 to 2.
                StartRow = 0;
                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL))
                {
                    if (Strings.StrComp(ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", CompareMethod.Binary) == 0)
                    {
                        cboITRUTaxcredit.Text = "Yes";
                    }
                    else
                    {
                        cboITRUTaxcredit.Text = "No";
                    }
                    if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UDYear))
                    {
                        foreach (var UnabsorbedLoopVariable in ITR2JSON.ITR.ITR2.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls)
                        {
                            var UnabsorbedItem = UnabsorbedLoopVariable;
                            if (StartRow >= sprITRUReturn_Sheet1.RowCount - 1)
                            {
                                SheetView argsheet5 = sprITRUReturn_Sheet1;
                                argsheet5.RowCount += 1;
                            }

                            sprITRUReturn_Sheet1.Cells[StartRow, 0].Value = UnabsorbedItem.UnabsorbedDepreciationYear;
                            sprITRUReturn_Sheet1.Cells[StartRow, 1].Value = UnabsorbedItem.ReturnFiledEffectFlg;
                            sprITRUReturn_Sheet1.Cells[StartRow, 2].Value = UnabsorbedItem.ReturnType;
                            StartRow += 1;
                        }
                    }
                }
            }

            // The PartB_ATI figures are assigned again through Val, giving the same text as the
            // first pass for the same JSON.
            if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI))
            {
                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc))
                {
                    txtITRUSal.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc.Salaries).ToString();
                    txtITRUHP.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc.IncomeFromHP).ToString();
                    txtITRUBP.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc.IncomeFromBP).ToString();
                    txtITRUCG.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc.IncomeFromCG).ToString();
                    txtITRUOS.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc.IncomeFromOS).ToString();
                    txtITRUTotHead.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.HeadOfInc.Total).ToString();
                }
                txtITRUtotInconLastValidRet.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.LatestTotInc).ToString();

                txtITRUTotIncPartBTI.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.UpdatedTotInc).ToString();
                txtITRUAmtPayable.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.AmtPayable).ToString();
                txtITRUAmtRefundable.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.AmtRefundable).ToString();
                txtITRUAmtPayableonLastValidRet.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.LastAmtPayable).ToString();


                txtITRURefundClaimed.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.Refund).ToString();
                txtITRURefundIssue.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.TotRefund).ToString();


                txtITRU234F.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.FeeIncUS234F).ToString();

                txtITRURegularSA.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.RegAssessementTAX).ToString();
                txtITRUAggTaxLiaRefundIssue.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.AggrLiabilityRefund).ToString();
                txtITRUAggTaxLiaRefundNotIssue.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.AggrLiabilityNoRefund).ToString();
                txtITRUAddiTaxLia.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.AddtnlIncTax).ToString();


                txtITRUNetAmtPayable.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.NetPayable).ToString();
                txtITRUTax140B.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.TaxUS140B).ToString();

                txtITRUTaxDue.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.TaxDue10_11).ToString();

                // The first payment grid is refilled from row 0. Because NonEmptyRowCount now
                // counts the rows from the first pass, rows are added only once StartRow catches
                // up with them.
                StartRow = 0;
                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT1) && !Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT1.TaxPayment1) && !Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments))
                {
                    foreach (var PaymentsLoopVariable in ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments)
                    {
                        var PaymentsItem = PaymentsLoopVariable;
                        // For example, with 3 non-empty rows, StartRow 0 and 1 add nothing, and
                        // StartRow 2 satisfies 2 >= 2 and adds a row.
                        if (StartRow >= sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1)
                        {
                            SheetView argsheet6 = sprITRUTxPayment_Sheet1;
                            argsheet6.RowCount += 1;
                        }
                        sprITRUTxPayment_Sheet1.Cells[StartRow, 0].Text = PaymentsItem.BSRCode;

                        if (Information.IsDate(PaymentsItem.DateDep))
                            sprITRUTxPayment_Sheet1.Cells[StartRow, 1].Text = Strings.Format(Conversions.ToDate(PaymentsItem.DateDep), "dd/MM/yyyy");

                        sprITRUTxPayment_Sheet1.Cells[StartRow, 2].Value = PaymentsItem.SrlNoOfChaln;
                        sprITRUTxPayment_Sheet1.Cells[StartRow, 3].Text = PaymentsItem.Amt.ToString();
                        StartRow += 1;
                    }
                }
                // The first payment grid's handler runs again, now after this pass's rows.
                sprITRUTxPayment_Change(null, null);

                StartRow = 0;
                if (!Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT2) && !Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT2.TaxPayment2) && !Information.IsNothing(ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments))
                {
                    foreach (var PaymentsLoopVariable in ITR2JSON.ITR.ITR2.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments)
                    {
                        var PaymentsItem = PaymentsLoopVariable;
                        if (StartRow >= sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1)
                        {
                            SheetView argsheet7 = sprITRUTxPayment2_Sheet1;
                            argsheet7.RowCount += 1;
                        }
                        sprITRUTxPayment2_Sheet1.Cells[StartRow, 0].Text = PaymentsItem.BSRCode;
                        if (Information.IsDate(PaymentsItem.DateDep))
                            sprITRUTxPayment2_Sheet1.Cells[StartRow, 1].Text = Strings.Format(Conversions.ToDate(PaymentsItem.DateDep), "dd/MM/yyyy");
                        sprITRUTxPayment2_Sheet1.Cells[StartRow, 2].Value = PaymentsItem.SrlNoOfChaln;
                        sprITRUTxPayment2_Sheet1.Cells[StartRow, 3].Text = PaymentsItem.Amt.ToString();
                        StartRow += 1;
                    }
                }
                // The second payment grid's handler is likewise called again after its refill.
                sprITRUTxPayment2_Change(null, null);

                txtITRURelifamt.Text = Conversion.Val(ITR2JSON.ITR.ITR2.PartB_ATI.ReleifUS89).ToString();
            }

            // The fallbacks run a final time, so any field still empty after the second pass takes
            // the main form's value.
            if (Strings.StrComp(mskITRUpan.Text, "", CompareMethod.Text) == 0)
                mskITRUpan.Text = txtPAN.Text;

            // Same joining rule as before: each part trimmed, single spaces between, outer ends
            // trimmed.
            if (Strings.StrComp(txtITRUAssesseeName.Text, "", CompareMethod.Text) == 0)
                txtITRUAssesseeName.Text = Strings.Trim(Strings.Trim(txtFirstName.Text) + " " + Strings.Trim(txtMiddleName.Text) + " " + Strings.Trim(txtLastName.Text));

            if (Strings.StrComp(txtITRUAdhaarNo.Text, "", CompareMethod.Text) == 0)
                txtITRUAdhaarNo.Text = txtAadharNo.Text;
        }                             
    }
}                          
