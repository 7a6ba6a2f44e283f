/*
 * Copies an already-deserialized ITR7 return object into the form's grid sheets and text boxes,
 * and wires up toolbar tooltips, the upload button and the foreign-income grids. Each import
 * method writes rows from index 0 using the form-level counter i, growing a sheet while it writes,
 * then calls that sheet's change handler directly with null arguments so whatever the form derives
 * from those cells runs after the data lands. The counter i is shared state, so these import loops
 * must not run interleaved. Of the FSI and TR grid handlers, the two Advance handlers add rows
 * when the user moves past the last cell, the combo and key handlers split a picked "code - name"
 * entry into two cells, and the TR change handler rebuilds four totals from the grid.
 */
using System;
using System.ComponentModel;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.Devices;
using FarPoint.Win.Spread;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread.CellType;
using mshtml;
using Newtonsoft.Json;
using static BriteRex.API21.ITR7_24MainJson;
using Microsoft.Office.Interop;
using OpenQA.Selenium;
using OpenQA.Selenium.Interactions;
using Microsoft.Office.Interop.Word;
using SHDocVw;
using Microsoft.Win32;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Writes the seven Schedule 115BBI amounts into column 1, rows 0 to 6, in a fixed order,
        /// so a row's meaning is tied to its index and the sheet must already have at least seven
        /// rows. It then calls the sheet's change handler directly, since setting cell values in
        /// code is not treated here as a user edit.
        /// </summary>
        void ImportSchedule115BBI(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            spr115BBI_Sheet1.Cells[0, 1].Value = ITR7.Schedule115BBI.DeemedIncSec1023C_113;
            spr115BBI_Sheet1.Cells[1, 1].Value = ITR7.Schedule115BBI.DeemedIncSec111B;
            spr115BBI_Sheet1.Cells[2, 1].Value = ITR7.Schedule115BBI.IncDeemedSec131c;
            spr115BBI_Sheet1.Cells[3, 1].Value = ITR7.Schedule115BBI.IncNotExemptSec131d;
            spr115BBI_Sheet1.Cells[4, 1].Value = ITR7.Schedule115BBI.IncNotExcludedSec111c;
            spr115BBI_Sheet1.Cells[5, 1].Value = ITR7.Schedule115BBI.IncAccInExcess;
            spr115BBI_Sheet1.Cells[6, 1].Value = ITR7.Schedule115BBI.Total;
            spr115BBI_Change(null, null);
        }

        /// <summary>
        /// Fills four sheets in turn (advance tax, TDS 16A, TDS 26QB and TCS) and their total
        /// boxes. Each section is skipped when its schedule or list is null. The change handler for
        /// each sheet is still called afterwards, so existing grid contents are re-evaluated even
        /// when nothing was imported.
        /// </summary>
        void ImportSchedule_IT_TDS2_TDS3_TCS(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ScheduleIT) && !Information.IsNothing(ITR7.ScheduleIT.TaxPayment))
            {
                // i is a form-level field, not a local, and is reset before every loop so that
                // each sheet is filled from row 0.
                i = 0;
                foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleITJson.TaxPaymentJson tp in ITR7.ScheduleIT.TaxPayment)
                {
                    // The test compares the list size, not the current index, with RowCount - 1,
                    // so a row is added on every pass until the sheet has more than Count + 1
                    // rows. For example, with RowCount 3 and 5 payments, passes one to four raise
                    // RowCount to 7, and the fifth pass adds nothing.
                    if (ITR7.ScheduleIT.TaxPayment.Count >= sprAdvanceTax_Sheet1.RowCount - 1)
                        sprAdvanceTax_Sheet1.RowCount = sprAdvanceTax_Sheet1.RowCount + 1;
                    sprAdvanceTax_Sheet1.Cells[i, 1].Value = tp.BSRCode;
                    // The deposit date is written only when it parses as a date, then reformatted
                    // as dd/MM/yyyy. Otherwise column 2 keeps whatever text the row already held.
                    if (Information.IsDate(tp.DateDep))
                        sprAdvanceTax_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(tp.DateDep), "dd/MM/yyyy");
                    sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(tp.SrlNoOfChaln);
                    sprAdvanceTax_Sheet1.Cells[i, 4].Value = tp.Amt;
                    i = i + 1;
                }
            }
            sprAdvanceTax_Change(null, null);

            //TDS 16A
            if (!Information.IsNothing(ITR7.ScheduleTDS2))
            {
                if (!Information.IsNothing(ITR7.ScheduleTDS2.TDSOthThanSalaryDtls))
                {
                    i = 0;
                    foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson tds16A in ITR7.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        // This uses the same count-based growth as the advance-tax loop, so the
                        // sheet ends with at least two rows more than the number of entries.
                        if (ITR7.ScheduleTDS2.TDSOthThanSalaryDtls.Count >= sprTDS16A_Sheet1.RowCount - 1)
                            sprTDS16A_Sheet1.RowCount = sprTDS16A_Sheet1.RowCount + 1;

                        // CompareString with false is a case-sensitive binary comparison, and it
                        // treats a null string as empty. So a null or lower-case code falls
                        // through to the blank label.
                        if (Operators.CompareString(tds16A.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Operators.CompareString(tds16A.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "";
                        }
                        if (!Information.IsNothing(tds16A.PANofOtherPerson))
                        {
                            sprTDS16A_Sheet1.Cells[i, 1].Text = tds16A.PANofOtherPerson;
                        }
                        if (!Information.IsNothing(tds16A.AadhaarOfOtherPerson))
                        {
                            sprTDS16A_Sheet1.Cells[i, 2].Text = Conversions.ToString(tds16A.AadhaarOfOtherPerson);
                        }
                        sprTDS16A_Sheet1.Cells[i, 3].Text = tds16A.TANOfDeductor;
                        // The deduction year is written only together with a brought-forward
                        // amount, so a row with no carried-in TDS leaves columns 4 and 5
                        // untouched.
                        if (!Information.IsNothing(tds16A.BroughtFwdTDSAmt))
                        {
                            sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(tds16A.DeductedYr);
                            sprTDS16A_Sheet1.Cells[i, 5].Value = tds16A.BroughtFwdTDSAmt;
                        }
                        // TaxDeductCreditDtls itself is dereferenced without a check, so each
                        // entry must carry that block; only its individual amounts are allowed to
                        // be null.
                        if (!Information.IsNothing(tds16A.TaxDeductCreditDtls.TaxDeductedOwnHands))
                        {
                            sprTDS16A_Sheet1.Cells[i, 6].Value = tds16A.TaxDeductCreditDtls.TaxDeductedOwnHands;
                        }
                        if (!Information.IsNothing(tds16A.TaxDeductCreditDtls.TaxDeductedIncome))
                        {
                            sprTDS16A_Sheet1.Cells[i, 7].Value = tds16A.TaxDeductCreditDtls.TaxDeductedIncome;
                        }
                        if (!Information.IsNothing(tds16A.TaxDeductCreditDtls.TaxDeductedTDS))
                        {
                            sprTDS16A_Sheet1.Cells[i, 8].Value = tds16A.TaxDeductCreditDtls.TaxDeductedTDS;
                        }
                        // The own-hands claimed amount is written unconditionally, unlike its
                        // neighbours, so a null here overwrites the cell rather than leaving the
                        // earlier value.
                        sprTDS16A_Sheet1.Cells[i, 9].Value = tds16A.TaxDeductCreditDtls.TaxClaimedOwnHands;
                        if (!Information.IsNothing(tds16A.TaxDeductCreditDtls.TaxClaimedIncome))
                        {
                            sprTDS16A_Sheet1.Cells[i, 10].Value = tds16A.TaxDeductCreditDtls.TaxClaimedIncome;
                        }
                        if (!Information.IsNothing(tds16A.TaxDeductCreditDtls.TaxClaimedTDS))
                        {
                            sprTDS16A_Sheet1.Cells[i, 11].Value = tds16A.TaxDeductCreditDtls.TaxClaimedTDS;
                        }
                        if (!Information.IsNothing(tds16A.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN))
                        {
                            sprTDS16A_Sheet1.Cells[i, 12].Text = tds16A.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        }
                        sprTDS16A_Sheet1.Cells[i, 13].Value = tds16A.GrossAmount;
                        sprTDS16A_Sheet1.Cells[i, 14].Value = tds16A.HeadOfIncome;
                        sprTDS16A_Sheet1.Cells[i, 15].Value = tds16A.AmtCarriedFwd;
                        i = i + 1;
                    }
                }
                // The schedule total comes straight from the file rather than from summing the
                // grid, and it is updated only when ScheduleTDS2 is present.
                txtTDS16A.Text = Conversions.ToString(ITR7.ScheduleTDS2.TotalTDSonOthThanSals);
            }
            sprTDS16A_Change(null, null);

            //TDS26QB
            if (!Information.IsNothing(ITR7.ScheduleTDS3))
            {
                if (!Information.IsNothing(ITR7.ScheduleTDS3.TDS3onOthThanSalDtls))
                {
                    i = 0;
                    foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson tds26QB in ITR7.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        if (ITR7.ScheduleTDS3.TDS3onOthThanSalDtls.Count >= sprTDS26QB_Sheet1.RowCount - 1)
                            sprTDS26QB_Sheet1.RowCount = sprTDS26QB_Sheet1.RowCount + 1;

                        if (Operators.CompareString(tds26QB.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Operators.CompareString(tds26QB.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
                        }
                        if (!Information.IsNothing(tds26QB.PANofOtherPerson))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 1].Text = tds26QB.PANofOtherPerson;
                        }
                        if (!Information.IsNothing(tds26QB.AadhaarOfOtherPerson))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 2].Text = Conversions.ToString(tds26QB.AadhaarOfOtherPerson);
                        }
                        // The 26QB layout matches the 16A layout except that buyer or tenant PAN
                        // and Aadhaar take columns 3 and 4. Every later column sits one place
                        // further right than in the 16A sheet.
                        sprTDS26QB_Sheet1.Cells[i, 3].Text = tds26QB.PANOfBuyerTenant;
                        if (!Information.IsNothing(tds26QB.AadhaarOfBuyerTenant))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 4].Text = Conversions.ToString(tds26QB.AadhaarOfBuyerTenant);
                        }
                        // As in the 16A sheet, the year in column 5 is tied to the brought-forward
                        // amount being present.
                        if (!Information.IsNothing(tds26QB.BroughtFwdTDSAmt))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(tds26QB.DeductedYr);
                            sprTDS26QB_Sheet1.Cells[i, 6].Value = tds26QB.BroughtFwdTDSAmt;
                        }
                        if (!Information.IsNothing(tds26QB.TaxDeductCreditDtls.TaxDeductedOwnHands))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 7].Value = tds26QB.TaxDeductCreditDtls.TaxDeductedOwnHands;
                        }
                        if (!Information.IsNothing(tds26QB.TaxDeductCreditDtls.TaxDeductedIncome))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 8].Value = tds26QB.TaxDeductCreditDtls.TaxDeductedIncome;
                        }
                        if (!Information.IsNothing(tds26QB.TaxDeductCreditDtls.TaxDeductedTDS))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 9].Value = tds26QB.TaxDeductCreditDtls.TaxDeductedTDS;
                        }
                        sprTDS26QB_Sheet1.Cells[i, 10].Value = tds26QB.TaxDeductCreditDtls.TaxClaimedOwnHands;
                        if (!Information.IsNothing(tds26QB.TaxDeductCreditDtls.TaxClaimedIncome))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 11].Value = tds26QB.TaxDeductCreditDtls.TaxClaimedIncome;
                        }
                        if (!Information.IsNothing(tds26QB.TaxDeductCreditDtls.TaxClaimedTDS))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 12].Value = tds26QB.TaxDeductCreditDtls.TaxClaimedTDS;
                        }
                        if (!Information.IsNothing(tds26QB.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 13].Text = Conversions.ToString(tds26QB.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN);
                        }
                        sprTDS26QB_Sheet1.Cells[i, 14].Value = tds26QB.GrossAmount;
                        sprTDS26QB_Sheet1.Cells[i, 15].Value = tds26QB.HeadOfIncome;
                        sprTDS26QB_Sheet1.Cells[i, 16].Value = tds26QB.AmtCarriedFwd;
                        i = i + 1;
                    }
                }
                // This total is likewise taken from the file, and it is left unchanged when
                // ScheduleTDS3 is absent.
                txtSellerTDS.Text = Conversions.ToString(ITR7.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }
            sprTDS26QB_Change(null, null);

            //TCS
            if (!Information.IsNothing(ITR7.ScheduleTCS))
            {
                // Here i is reset before the TCSDetails null check, so it is 0 even when there are
                // no details to write.
                i = 0;
                if (!Information.IsNothing(ITR7.ScheduleTCS.TCSDetails))
                {
                    foreach (BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTCSJson.TCSDetailsJson tcs in ITR7.ScheduleTCS.TCSDetails)
                    {
                        // Unlike the loops above, growth here depends on the current index: a row
                        // is added whenever i reaches the last row, which keeps one spare row
                        // below the data. For example, with RowCount 1, the first pass sees 0 >= 0
                        // and grows the sheet to 2 rows.
                        if (i >= sprTCS_Sheet1.RowCount - 1)
                            sprTCS_Sheet1.RowCount = sprTCS_Sheet1.RowCount + 1;
                        // Only "S" and "O" set column 0. With no else branch, any other code
                        // leaves the cell's previous text in place.
                        if (Operators.CompareString(tcs.EmployerOrDeductorOrCollectDetl.TCSCreditName, "S", false) == 0)
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Operators.CompareString(tcs.EmployerOrDeductorOrCollectDetl.TCSCreditName, "O", false) == 0)
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "O - Other Person";
                        }
                        // EmployerOrDeductorOrCollectDetl, TCSCurrFYDtls, TCSClaimedThisYearDtls
                        // and its nested other-hands block are all dereferenced without checks, so
                        // every TCS entry must carry them.
                        sprTCS_Sheet1.Cells[i, 1].Text = tcs.EmployerOrDeductorOrCollectDetl.TAN;
                        sprTCS_Sheet1.Cells[i, 2].Text = tcs.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
                        if (!Information.IsNothing(tcs.DeductedYr) && (Conversion.Val(tcs.DeductedYr)) > 0)
                        {
                            sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(tcs.DeductedYr);
                        }
                        sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(tcs.DeductedYr);
                        sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(tcs.BroughtFwdTCSAmt);
                        sprTCS_Sheet1.Cells[i, 5].Value = tcs.TCSCurrFYDtls.TCSAmtCollOwnHands;
                        sprTCS_Sheet1.Cells[i, 6].Value = tcs.TCSCurrFYDtls.TCSAmtCollOthrHands;
                        sprTCS_Sheet1.Cells[i, 7].Value = tcs.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
                        // The amount claimed in another person's hands and that person's PAN come
                        // from the nested TCSAmtCollOthrHands block, while column 7 takes the
                        // own-hands claim one level up.
                        sprTCS_Sheet1.Cells[i, 8].Value = tcs.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
                        sprTCS_Sheet1.Cells[i, 9].Text = tcs.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
                        sprTCS_Sheet1.Cells[i, 10].Value = tcs.AmtCarriedFwd;
                        i = i + 1;
                    }
                }
                // The TCS total box is set from the file's own schedule total, and only when
                // ScheduleTCS exists.
                txtTotalTCS.Text = Conversions.ToString(ITR7.ScheduleTCS.TotalSchTCS);
            }
            sprTCS_Change(null, null);
        }

        /// <summary>
        /// Copies the verification declaration, date and place into the verification controls.
        /// Nothing is changed when Verification is null.
        /// </summary>
        void ImportVerification(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.Verification))
            {
                if (!Information.IsNothing(ITR7.Verification.Declaration))
                {
                    txtFullName.Text = ITR7.Verification.Declaration.AssesseeVerName;
                    txtFatherName.Text = ITR7.Verification.Declaration.FatherName;
                    txtVerfPAN.Text = ITR7.Verification.Declaration.AssesseeVerPAN;

                    // The capacity codes map to combo positions 0 to 5, so the combo's item order
                    // must match this list. A null or unlisted code matches no case and leaves the
                    // current selection as it was.
                    switch (ITR7.Verification.Declaration.Capacity)
                    {
                        case "MD":
                            {
                                cboCapacity.SelectedIndex = 0;
                                break;
                            }
                        case "DR":
                            {
                                cboCapacity.SelectedIndex = 1;
                                break;
                            }
                        case "PO":
                            {
                                cboCapacity.SelectedIndex = 2;
                                break;
                            }
                        case "CE":
                            {
                                cboCapacity.SelectedIndex = 3;
                                break;
                            }
                        case "OT":
                            {
                                cboCapacity.SelectedIndex = 4;
                                break;
                            }
                        case "RE":
                            {
                                cboCapacity.SelectedIndex = 5;
                                break;
                            }
                    }
                }

                // The date is written only when it parses, and it is shown as dd/MM/yyyy. An
                // unparseable date leaves the masked box unchanged.
                if (!Information.IsNothing(ITR7.Verification.Date) && Information.IsDate(ITR7.Verification.Date))
                {
                    mskDate.Text = Strings.Format(Conversions.ToDate(ITR7.Verification.Date), "dd/MM/yyyy");
                }
                // Place is assigned whenever Verification exists, even when the Declaration block
                // was null.
                txtVerfPlace.Text = ITR7.Verification.Place;
            }
        }

        /// <summary>
        /// Each tooltip handler sets its text on mouse entry, and the bracketed key in the text
        /// names the shortcut shown to the user.
        /// </summary>
        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        /// <summary>
        /// The handler's name refers to XML, but it sets the tooltip on the Json picture box.
        /// </summary>
        private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateJson, "Generate json [F6]");
        }

        private void PicImportXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import json File [F10]");
        }

        /// <summary>
        /// This one is attached to the hover event, so its tooltip text is set only after the
        /// pointer rests on the picture rather than on entry.
        /// </summary>
        private void PicNonEReturnAckno_MouseHover(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
        }
        private void PicPreview_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicSave, "Save [F3]");
        }

        /// <summary>
        /// The checkbox chooses between two upload paths: showing the project's shared upload form,
        /// or starting a background login run.
        /// </summary>
        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            if (ChkuploadITR.Checked == true)
            {
                // My.MyProject.Forms returns a single default instance, so repeated clicks reuse
                // and re-show the same window instead of opening new ones.
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.Show();
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                // A new worker is built on each click, so two clicks start two independent runs of
                // the login work. DoWork runs on a pool thread, and the completion handler is
                // raised back on the thread that started the worker.
                BackgroundWorker bwDitLogin = new BackgroundWorker();
                bwDitLogin.DoWork += new DoWorkEventHandler(bwDitLogin_DoWork);
                bwDitLogin.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bwDitLogin_RunWorkerCompleted);
                bwDitLogin.RunWorkerAsync();
            }
        }

        private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }

        /// <summary>
        /// The tooltip is attached to the Json picture box, though its text names an XML validator.
        /// </summary>
        private void picValidateXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateJson, "Validate XML File With XML Validator [F7]");
        }

        //**********Schedule FSI****************** START ********  
        private void sprITR2SchdFSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // AdvanceNext is true when the user moves forward past the last cell. Moving backwards
            // past the first cell adds nothing.
            if (e.AdvanceNext == true)
            {
                // This inserts one blank row at index NonEmptyRowCount, just after the rows
                // holding data; for example, with 3 filled rows the new row goes in at index 3.
                this.sprITR2SchdFSI_Sheet1.AddRows(this.sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        /// <summary>
        /// When a combo pick leaves column 0 holding "code - name", the text is split on the dash:
        /// the trimmed first piece stays in column 0 and the trimmed second piece goes to column 1.
        /// </summary>
        private void sprITR2SchdFSI_ComboCloseUp1(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strCountryCode;
            // The text contains a dash, so Split returns at least two pieces and index 1 exists.
            // Any piece after a second dash is dropped, so "A - B-C" gives "A" and "B".
            if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                strCountryCode = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strCountryCode, "-")[0]);
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strCountryCode, "-")[1]);
            }
        }
        //**********Schedule FSI****************** END ******** 

        //**********Schedule TR******************* START ********  
        private void sprITR2SchdTR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // Unlike the FSI grid, this grid grows by raising RowCount, which appends the new row
            // at the very end of the sheet.
            if (e.AdvanceNext == true)
            {
                this.sprITR2SchdTR_Sheet1.RowCount = this.sprITR2SchdTR_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Rebuilds the four TR totals from scratch on every change. It zeroes them first, so
        /// repeated calls do not double-count.
        /// </summary>
        private void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotTaxOnFSI.Text = Conversions.ToString(0);
            txtTxReliefUS90A.Text = Conversions.ToString(0);
            txtTotIncDTAAppl.Text = Conversions.ToString(0);
            txtTotIncDTANotAppl.Text = Conversions.ToString(0);

            // Only rows before NonEmptyRowCount are summed, so trailing blank rows are skipped.
            for (int j = 0; j <= sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1; j++)
            {
                // Each running total is kept as text and read back with Val on every pass, so the
                // text box itself acts as the accumulator.
                txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[j, 3].Value));
                txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[j, 4].Value));
                // Column 5 holds the relief section. For "90" or "90A" the column 4 relief is
                // added to the applicable total, for "91" to the non-applicable total, and any
                // other text adds to neither. For example, rows (tax 100, relief 60, "90") and
                // (tax 50, relief 20, "91") give 150, 80, 60 and 20.
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[j, 5].Text, "90", false) == 0 | Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[j, 5].Text, "90A", false) == 0)
                {
                    this.txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[j, 4].Value)));
                }
                else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[j, 5].Text, "91", false) == 0)
                {
                    this.txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[j, 4].Value)));
                }
            }
        }

        /// <summary>
        /// This is the same dash split as in the FSI grid, applied to the TR grid's column 0 and
        /// column 1 after a combo pick.
        /// </summary>
        private void sprITR2SchdTR_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strCountryCode;
            if (sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                strCountryCode = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strCountryCode, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strCountryCode, "-")[1]);
            }
        }

        /// <summary>
        /// This repeats the split on the active row at key press, checking column 0 whichever
        /// column is active. After one split, column 0 no longer holds a dash, so running it again
        /// changes nothing.
        /// </summary>
        private void sprITR2SchdTR_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            string strCountryCode;
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                strCountryCode = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(strCountryCode, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(strCountryCode, "-")[1]);
            }
        }

        /// <summary>
        /// The split runs again on key release, so a "code - name" value reaching column 0 by
        /// keyboard is split even if the key-down pass saw it before it was set.
        /// </summary>
        private void sprITR2SchdTR_KeyUp(object sender, KeyEventArgs e)
        {
            string strCountryCode;
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                strCountryCode = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(strCountryCode, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(strCountryCode, "-")[1]);
            }
        }

        //**********Schedule TR******************* END ******** 
    }
}
