/*
 * Copies an already parsed ITR7 JSON object into this form's grids, text boxes, masked box and
 * combo box. Each import block writes rows from a JSON list through the class-level row cursor i,
 * which is reset to 0 before each list. It then calls that grid's Change handler directly with
 * null arguments. Totals come from the JSON's own total fields, not from summing rows. The rest of
 * the code sets toolbar tooltips, starts the return upload, adds rows to the foreign-income and
 * tax-relief grids, and splits a picked "code - text" combo entry into two cells.
 */
using System;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR7_26MainJson;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {
        /// <summary>
        /// Writes the seven Schedule115BBI amounts into column 1, rows 0 to 6, with row 6 taking
        /// the JSON Total as given. It then calls spr115BBI_Change with null arguments.
        /// Schedule115BBI is read without a null check, so the JSON must contain it.
        /// </summary>
        private void ImportSchedule115BBI(ref ITR7Json ITR7)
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
        /// Fills four grids in a fixed order: advance/self-assessment tax payments, TDS other than
        /// salary, TDS on sale of property, and TCS. Each grid's Change handler runs right after
        /// its block, even when the JSON lacked that section. Each list restarts the shared field i
        /// at 0, so rows are written from the top of the sheet and overwrite whatever is already
        /// there.
        /// </summary>
        private void ImportSchedule_IT_TDS2_TDS3_TCS(ref ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ScheduleIT) && !Information.IsNothing(ITR7.ScheduleIT.TaxPayment))
            {
                // --- Advance Tax/Self Assessment/TDS on sale of Immovable Property ---
                i = 0;
                // Reset i for this section
                foreach (var TaxPayment in ITR7.ScheduleIT.TaxPayment)
                {
                    // Row growth is tested against the list's Count, not against i. With 5
                    // payments and a 3-row sheet, RowCount grows by one on each pass until 5 >=
                    // RowCount - 1 fails, which ends it at 7.
                    if (ITR7.ScheduleIT.TaxPayment.Count >= sprAdvanceTax_Sheet1.RowCount - 1)
                        sprAdvanceTax_Sheet1.RowCount += 1;
                    sprAdvanceTax_Sheet1.Cells[i, 1].Value = TaxPayment.BSRCode;
                    // Only a value that Information.IsDate accepts is written, as dd/MM/yyyy text.
                    // A missing or unparseable date leaves the cell as it was.
                    if (Information.IsDate(TaxPayment.DateDep))
                    {
                        sprAdvanceTax_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(TaxPayment.DateDep), "dd/MM/yyyy");
                    }

                    sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(TaxPayment.SrlNoOfChaln);
                    sprAdvanceTax_Sheet1.Cells[i, 4].Value = TaxPayment.Amt;
                    i += 1;
                }
            }
            // Called with null sender and args whether or not payments were imported, so the
            // handler has to cope with nulls.
            sprAdvanceTax_Change(null, null);
            if (!Information.IsNothing(ITR7.ScheduleTDS2))
            {
                // --- TDS other than Salary ---
                if (!Information.IsNothing(ITR7.ScheduleTDS2.TDSOthThanSalaryDtls))
                {
                    i = 0;
                    // Reset i for this section
                    foreach (var TDSOthThanSalaryDtl in ITR7.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        // Same Count-based growth as the tax-payment grid: the sheet keeps gaining
                        // rows while Count >= RowCount - 1.
                        if (ITR7.ScheduleTDS2.TDSOthThanSalaryDtls.Count >= sprTDS16A_Sheet1.RowCount - 1)
                            sprTDS16A_Sheet1.RowCount += 1;
                        // The null-coalescing to "" lets a missing credit code compare cleanly.
                        // Only "S" and "O" get a label, and any other value blanks column 0.
                        if ((TDSOthThanSalaryDtl.TDSCreditName ?? "") == "S")
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if ((TDSOthThanSalaryDtl.TDSCreditName ?? "") == "O")
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "";
                        }

                        if (!Information.IsNothing(TDSOthThanSalaryDtl.PANofOtherPerson))
                        {
                            sprTDS16A_Sheet1.Cells[i, 1].Text = TDSOthThanSalaryDtl.PANofOtherPerson;
                        }

                        if (!Information.IsNothing(TDSOthThanSalaryDtl.AadhaarOfOtherPerson))
                        {
                            sprTDS16A_Sheet1.Cells[i, 2].Text = Conversions.ToString(TDSOthThanSalaryDtl.AadhaarOfOtherPerson);
                        }

                        sprTDS16A_Sheet1.Cells[i, 3].Text = TDSOthThanSalaryDtl.TANOfDeductor;
                        // The deducted-year column is filled only together with a brought-forward
                        // amount, so entries without one leave columns 4 and 5 untouched.
                        if (!Information.IsNothing(TDSOthThanSalaryDtl.BroughtFwdTDSAmt))
                        {
                            sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(TDSOthThanSalaryDtl.DeductedYr);
                            sprTDS16A_Sheet1.Cells[i, 5].Value = TDSOthThanSalaryDtl.BroughtFwdTDSAmt;
                        }

                        // TaxDeductCreditDtls itself is dereferenced without a check, so every
                        // entry must carry it; only its individual amounts are null-tested.
                        if (!Information.IsNothing(TDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxDeductedOwnHands))
                        {
                            sprTDS16A_Sheet1.Cells[i, 6].Value = TDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxDeductedOwnHands;
                        }

                        if (!Information.IsNothing(TDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxDeductedIncome))
                        {
                            sprTDS16A_Sheet1.Cells[i, 7].Value = TDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxDeductedIncome;
                        }

                        if (!Information.IsNothing(TDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxDeductedTDS))
                        {
                            sprTDS16A_Sheet1.Cells[i, 8].Value = TDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxDeductedTDS;
                        }

                        // Unlike the neighbouring amounts, TaxClaimedOwnHands is written with no
                        // null check.
                        sprTDS16A_Sheet1.Cells[i, 9].Value = TDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxClaimedOwnHands;
                        if (!Information.IsNothing(TDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxClaimedIncome))
                        {
                            sprTDS16A_Sheet1.Cells[i, 10].Value = TDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxClaimedIncome;
                        }

                        if (!Information.IsNothing(TDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxClaimedTDS))
                        {
                            sprTDS16A_Sheet1.Cells[i, 11].Value = TDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxClaimedTDS;
                        }

                        if (!Information.IsNothing(TDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN))
                        {
                            sprTDS16A_Sheet1.Cells[i, 12].Text = TDSOthThanSalaryDtl.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        }

                        sprTDS16A_Sheet1.Cells[i, 13].Value = TDSOthThanSalaryDtl.GrossAmount;
                        sprTDS16A_Sheet1.Cells[i, 14].Value = TDSOthThanSalaryDtl.HeadOfIncome;
                        sprTDS16A_Sheet1.Cells[i, 15].Value = TDSOthThanSalaryDtl.AmtCarriedFwd;
                        // Section u/s TDS
                        sprTDS16A_Sheet1.Cells[i, 16].Value = TDSOthThanSalaryDtl.TDSSection;
                        i += 1;
                    }
                }

                // The total box shows TotalTDSonOthThanSals from the JSON rather than a sum of the
                // imported rows.
                txtTDS16A.Text = Conversions.ToString(ITR7.ScheduleTDS2.TotalTDSonOthThanSals);
            }
            sprTDS16A_Change(null, null);
            if (!Information.IsNothing(ITR7.ScheduleTDS3))
            {
                // --- TDS On Buyer -- 26 QB ---
                if (!Information.IsNothing(ITR7.ScheduleTDS3.TDS3onOthThanSalDtls))
                {
                    i = 0;
                    // Reset i for this section
                    foreach (var TDS3onOthThanSalDtl in ITR7.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        // Growth again follows Count rather than i, as in the other TDS grid.
                        if (ITR7.ScheduleTDS3.TDS3onOthThanSalDtls.Count >= sprTDS26QB_Sheet1.RowCount - 1)
                            sprTDS26QB_Sheet1.RowCount += 1;
                        // Mapping matches the TDS2 block: "S" and "O" become labelled text, and
                        // any other code blanks column 0.
                        if ((TDS3onOthThanSalDtl.TDSCreditName ?? "") == "S")
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if ((TDS3onOthThanSalDtl.TDSCreditName ?? "") == "O")
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
                        }

                        if (!Information.IsNothing(TDS3onOthThanSalDtl.PANofOtherPerson))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 1].Text = TDS3onOthThanSalDtl.PANofOtherPerson;
                        }

                        if (!Information.IsNothing(TDS3onOthThanSalDtl.AadhaarOfOtherPerson))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 2].Text = Conversions.ToString(TDS3onOthThanSalDtl.AadhaarOfOtherPerson);
                        }

                        // This grid has two more columns than the TDS2 grid, for buyer or tenant
                        // PAN and Aadhaar, so every later column index is shifted by one.
                        sprTDS26QB_Sheet1.Cells[i, 3].Text = TDS3onOthThanSalDtl.PANOfBuyerTenant;
                        if (!Information.IsNothing(TDS3onOthThanSalDtl.AadhaarOfBuyerTenant))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 4].Text = Conversions.ToString(TDS3onOthThanSalDtl.AadhaarOfBuyerTenant);
                        }

                        // Year and brought-forward amount are written as a pair and only when the
                        // amount is present.
                        if (!Information.IsNothing(TDS3onOthThanSalDtl.BroughtFwdTDSAmt))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(TDS3onOthThanSalDtl.DeductedYr);
                            sprTDS26QB_Sheet1.Cells[i, 6].Value = TDS3onOthThanSalDtl.BroughtFwdTDSAmt;
                        }

                        if (!Information.IsNothing(TDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxDeductedOwnHands))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 7].Value = TDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxDeductedOwnHands;
                        }

                        if (!Information.IsNothing(TDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxDeductedIncome))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 8].Value = TDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxDeductedIncome;
                        }

                        if (!Information.IsNothing(TDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxDeductedTDS))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 9].Value = TDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxDeductedTDS;
                        }

                        sprTDS26QB_Sheet1.Cells[i, 10].Value = TDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxClaimedOwnHands;
                        if (!Information.IsNothing(TDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxClaimedIncome))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 11].Value = TDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxClaimedIncome;
                        }

                        if (!Information.IsNothing(TDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxClaimedTDS))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 12].Value = TDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxClaimedTDS;
                        }

                        if (!Information.IsNothing(TDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN))
                        {
                            sprTDS26QB_Sheet1.Cells[i, 13].Text = Conversions.ToString(TDS3onOthThanSalDtl.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN);
                        }

                        sprTDS26QB_Sheet1.Cells[i, 14].Value = TDS3onOthThanSalDtl.GrossAmount;
                        sprTDS26QB_Sheet1.Cells[i, 15].Value = TDS3onOthThanSalDtl.HeadOfIncome;
                        sprTDS26QB_Sheet1.Cells[i, 16].Value = TDS3onOthThanSalDtl.AmtCarriedFwd;
                        // Section u/s TDS
                        sprTDS26QB_Sheet1.Cells[i, 17].Value = TDS3onOthThanSalDtl.TDSSection;
                        i += 1;
                    }
                }

                // Total taken from TotalTDS3OnOthThanSal in the JSON, not recomputed from the
                // grid.
                txtSellerTDS.Text = Conversions.ToString(ITR7.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }
            sprTDS26QB_Change(null, null);
            if (!Information.IsNothing(ITR7.ScheduleTCS))
            {
                // Here i is reset before the TCSDetails null check, so the cursor is 0 even when
                // no details follow.
                i = 0;
                // Reset i for this section
                if (!Information.IsNothing(ITR7.ScheduleTCS.TCSDetails))
                {
                    foreach (var TCSDetail in ITR7.ScheduleTCS.TCSDetails)
                    {
                        // This grid grows by the cursor instead of Count, keeping one spare row
                        // past the one being written. With RowCount 2, writing row 1 finds 1 >= 1
                        // and raises RowCount to 3.
                        if (i >= sprTCS_Sheet1.RowCount - 1)
                            sprTCS_Sheet1.RowCount += 1;
                        // There is no else branch here, so a code other than "S" or "O" leaves
                        // column 0 with its previous text.
                        if ((TCSDetail.EmployerOrDeductorOrCollectDetl.TCSCreditName ?? "") == "S")
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if ((TCSDetail.EmployerOrDeductorOrCollectDetl.TCSCreditName ?? "") == "O")
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "O - Other Person";
                        }

                        sprTCS_Sheet1.Cells[i, 1].Text = TCSDetail.EmployerOrDeductorOrCollectDetl.TAN;
                        sprTCS_Sheet1.Cells[i, 2].Text = TCSDetail.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
                        if (!Information.IsNothing(TCSDetail.DeductedYr) && Conversion.Val(TCSDetail.DeductedYr) > 0)
                        {
                            sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(TCSDetail.DeductedYr);
                        }

                        sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(TCSDetail.DeductedYr);
                        sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(TCSDetail.BroughtFwdTCSAmt);
                        // EmployerOrDeductorOrCollectDetl, TCSCurrFYDtls and
                        // TCSClaimedThisYearDtls are all dereferenced unchecked, so each TCS entry
                        // must carry them.
                        sprTCS_Sheet1.Cells[i, 5].Value = TCSDetail.TCSCurrFYDtls.TCSAmtCollOwnHands;
                        sprTCS_Sheet1.Cells[i, 6].Value = TCSDetail.TCSCurrFYDtls.TCSAmtCollOthrHands;
                        sprTCS_Sheet1.Cells[i, 7].Value = TCSDetail.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
                        // The other-hands claim is a nested object: column 8 takes its claimed
                        // amount and column 9 its PAN.
                        sprTCS_Sheet1.Cells[i, 8].Value = TCSDetail.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
                        sprTCS_Sheet1.Cells[i, 9].Text = TCSDetail.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
                        sprTCS_Sheet1.Cells[i, 10].Value = TCSDetail.AmtCarriedFwd;
                        i += 1;
                    }
                }

                // Total taken from TotalSchTCS in the JSON, like the other schedule totals.
                txtTotalTCS.Text = Conversions.ToString(ITR7.ScheduleTCS.TotalSchTCS);
            }
            sprTCS_Change(null, null);
        }

        /// <summary>
        /// Fills the verification fields (name, father's name, PAN, capacity, date, place) from
        /// ITR7.Verification. It does nothing when that object is null, and skips the name, PAN and
        /// capacity when Declaration is null.
        /// </summary>
        private void ImportVerification(ref ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.Verification))
            {
                if (!Information.IsNothing(ITR7.Verification.Declaration))
                {
                    txtFullName.Text = ITR7.Verification.Declaration.AssesseeVerName;
                    txtFatherName.Text = ITR7.Verification.Declaration.FatherName;
                    txtVerfPAN.Text = ITR7.Verification.Declaration.AssesseeVerPAN;
                    // Each capacity code selects a fixed position, 0 to 5, so the combo's items
                    // must stay in this order. An unknown or null code leaves the current
                    // selection unchanged.
                    switch (ITR7.Verification.Declaration.Capacity)
                    {
                        case "MD":
                            cboCapacity.SelectedIndex = 0;
                            break;
                        case "DR":
                            cboCapacity.SelectedIndex = 1;
                            break;
                        case "PO":
                            cboCapacity.SelectedIndex = 2;
                            break;
                        case "CE":
                            cboCapacity.SelectedIndex = 3;
                            break;
                        case "OT":
                            cboCapacity.SelectedIndex = 4;
                            break;
                        case "RE":
                            cboCapacity.SelectedIndex = 5;
                            break;
                    }
                }

                // The date goes into the masked box as dd/MM/yyyy only when it parses. Otherwise
                // the box keeps its previous text.
                if (!Information.IsNothing(ITR7.Verification.Date))
                {
                    if (Information.IsDate(ITR7.Verification.Date))
                    {
                        mskDate.Text = Strings.Format(Conversions.ToDate(ITR7.Verification.Date), "dd/MM/yyyy");
                    }
                }

                // Place is assigned without a check, so a null Place is passed straight to the
                // text box.
                txtVerfPlace.Text = ITR7.Verification.Place;
            }
        }

        /// <summary>
        /// Each toolbar picture sets its tooltip on mouse entry. The bracketed key is only part of
        /// the displayed text; nothing here binds it.
        /// </summary>
        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateJson, "Generate json [F6]");
        }

        private void PicImportXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import json File [F10]");
        }

        /// <summary>
        /// Uses MouseHover, so this tip is set only after the pointer rests on the picture rather
        /// than as soon as it enters.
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
        /// If ChkuploadITR is checked, the default instance of the online upload form is shown and
        /// raised. Otherwise a new BackgroundWorker runs bwDitLogin_DoWork off the UI thread and
        /// reports to bwDitLogin_RunWorkerCompleted.
        /// </summary>
        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            if (ChkuploadITR.Checked)
            {
                My.MyProject.Forms.frmOnlineUploadReturn.Show();
                My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                // A fresh worker is built on every click, so repeated clicks can start several
                // logins that overlap.
                var bwDitLogin = new System.ComponentModel.BackgroundWorker();
                bwDitLogin.DoWork += bwDitLogin_DoWork;
                bwDitLogin.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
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

        private void picValidateXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateJson, "Validate XML File With XML Validator [F7]");
        }

        /// <summary>
        /// AdvanceNext is true when the user moves forward past the last cell. The new row is
        /// inserted at index NonEmptyRowCount: with three filled rows, AddRows(3, 1) puts a blank
        /// row at index 3.
        /// </summary>
        private void sprITR2SchdFSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
        }

        /// <summary>
        /// Splits a picked combo entry such as "A - B" on "-": the trimmed first part stays in
        /// column 0 and the second part goes to column 1. Only the first two pieces are kept, so
        /// text after a second hyphen is dropped. Once split, column 0 holds no hyphen, so the
        /// handler does nothing on later calls.
        /// </summary>
        private void sprITR2SchdFSI_ComboCloseUp1(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var arrComboText = "";
            if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                arrComboText = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(arrComboText, "-")[0]);
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(arrComboText, "-")[1]);
            }
        }

        /// <summary>
        /// Unlike the foreign-income grid, this grid appends at the very end by raising RowCount,
        /// whatever the number of filled rows.
        /// </summary>
        private void sprITR2SchdTR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchdTR_Sheet1.RowCount = sprITR2SchdTR_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Rebuilds all four totals from zero on every change, reading rows 0 to NonEmptyRowCount -
        /// 1. The loop's local i hides the class field i used by the import code.
        /// </summary>
        private void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotTaxOnFSI.Text = Conversions.ToString(0);
            txtTxReliefUS90A.Text = Conversions.ToString(0);
            txtTotIncDTAAppl.Text = Conversions.ToString(0);
            txtTotIncDTANotAppl.Text = Conversions.ToString(0);
            for (int i = 0, loopTo = sprITR2SchdTR_Sheet1.NonEmptyRowCount-1; i <= loopTo; i++)
            {
                // Column 3 sums into total tax and column 4 into relief, each added to the box's
                // current numeric value.
                txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[i, 3].Value));
                txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                // Column 5 is compared case-sensitively. "90" or "90A" adds column 4 to the
                // applicable total, "91" adds it to the not-applicable total, and any other text
                // adds to neither. For example, 100 under "90" and 50 under "91" give relief 150,
                // applicable 100 and not applicable 50.
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90", false) == 0 | Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90A", false) == 0)
                {
                    txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                }
                else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "91", false) == 0)
                {
                    txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
                }
            }
        }

        /// <summary>
        /// Same "code - text" split as the foreign-income grid, applied to the row whose combo just
        /// closed.
        /// </summary>
        private void sprITR2SchdTR_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var arrComboText = "";
            if (sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                arrComboText = sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(arrComboText, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(arrComboText, "-")[1]);
            }
        }

        /// <summary>
        /// The key handlers repeat the split for the active row, covering entries picked from the
        /// keyboard. Because the first split removes the hyphen, the KeyUp run after a KeyDown
        /// changes nothing.
        /// </summary>
        private void sprITR2SchdTR_KeyDown(object sender, KeyEventArgs e)
        {
            string arrComboText = "";
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                arrComboText = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(arrComboText, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(arrComboText, "-")[1]);
            }
        }

        /// <summary>
        /// Mirrors the KeyDown split. It only acts if column 0 still holds a hyphen when the key is
        /// released.
        /// </summary>
        private void sprITR2SchdTR_KeyUp(object sender, KeyEventArgs e)
        {
            var arrComboText = "";
            if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                arrComboText = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(arrComboText, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(arrComboText, "-")[1]);
            }
        }
    }
}
