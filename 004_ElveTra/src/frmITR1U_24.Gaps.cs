/*
 * Validates, exports, clears, imports, saves and cross-checks the data of an updated individual
 * return form held in FarPoint Spread sheets and text boxes. CheckJsonFileForValidation writes
 * each broken rule into the validation sheet, and the number of filled rows decides which message,
 * tab switch or acknowledgement step follows. GenerateJson copies the controls into an
 * ITR1U_25MainJson object graph, serializes it and stores its path in filePath, which the
 * validation messages quote. PicSave_Click sets blnSaveReturn around GenerateJson, the import
 * paths call ClearForm first, and ComputationDetails sets form totals beside stored computation
 * figures and marks rows that differ.
 */
using System.CodeDom.Compiler;
using System.Security.Cryptography;
using global::FarPoint.Win.Spread;
using global::Microsoft.VisualBasic.CompilerServices;
using global::Microsoft.VisualBasic;
using BriteRex.API21;
using ElveTra;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing.Printing;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Net.Sockets;
using System.Net;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System;

// Members that the files of frmITR1U_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR1U_24
    {

		/// <summary>
		/// Runs every rule against the current form contents and then reports according to
		/// intButton: 0 is a plain check, 1 is the check that follows JSON generation and quotes
		/// filePath. A failed rule never stops the run, so one call lists every problem at once, in
		/// the fixed order of the checks below. Each failure fills the validation row at intRow:
		/// column 0's Tag gets COMPNATURE plus a group offset, column 1's Tag the name of the
		/// control involved, and WriteErrorFile writes the message text into that row.
		/// </summary>
		private void CheckJsonFileForValidation(short intButton)
        {
			string strError;
            // Base of the group number stored in column 0's Tag. Because it is 0, each tag equals
            // its offset, and the offsets follow the message prefixes: 0 personal and filing data,
            // 1 income heads, 2 deductions and tax computation, 3 bank details, 4 TDS, TCS and tax
            // payments, 5 verification, 6 schedule 80G, 7 other donation and disability schedules,
            // 8 loan schedules, 9 and 10 the updated-return parts.
            const int COMPNATURE = 0;
            // Next free row of the validation sheet. Every failing rule writes at this row and
            // then advances it, so after all checks it equals the number of messages written, and
            // with the 50 rows set up below it also indexes the row the next message lands in.
            int intRow = default;
            // Starts true and is set to false only at the end, when the validation sheet holds any
            // non-empty row; true therefore means that no rule wrote a message.
            bool blnErrorFile = true;
            // Dropping RowCount to 0 and raising it to 50 discards every message left from an
            // earlier run and gives a blank sheet of 50 rows, matching intRow starting at 0.
            sprValidation_Sheet1.RowCount = 0;
            sprValidation_Sheet1.RowCount = 50;
            // Two columns are enough: each row carries the message plus the two Tags (group and
            // control name) set on columns 0 and 1.
            sprValidation_Sheet1.ColumnCount = 2;
            // Running total reused by several later checks (salary allowances, other sources,
            // salary TDS, non-salary TDS, 26QC TDS, tax payments and savings interest); each of
            // those blocks resets it to 0 before summing.
            double dblTot = 0.0;
            // A new-regime answer of Yes together with an opted-out answer of Yes is
            // contradictory. The non-short-circuit & evaluates both comparisons, which here are
            // plain reads of the two combo texts.
            if (cboNewTaxRegime.Text == "Yes" & cboNewregmOUT.Text == "Yes")
            {
                strError = "PERSONAL INFORMATION : If Selected opted New Tax regime 'YES' then select Opted out New Tax Regime 'No' ";
                // Group 0 and the control name cboNewTaxRegime are stored as Tags so that whatever
                // reads the validation sheet can tell the section and the field of this message.
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboNewTaxRegime";
                // The pattern Tag, Tag, WriteErrorFile, increment repeats for every rule below.
                // The increment has to follow the write: without it the next failing rule would
                // overwrite this row.
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // The updated-return Aadhaar number is optional. Only a non-empty value whose length
            // is not 12 is reported: an 11-character entry fails, an empty box passes, and the
            // characters themselves are not checked.
            if (txtITRUAdhaarNo.Text != "" && Strings.Len(txtITRUAdhaarNo.Text) != 12)
            {
                strError = "ITR-U Gen: Personal Information  --  please enter the 12 digit valid Aadhar No.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 9;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtITRUAdhaarNo";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // The option of serial 11 (the period in which the updated return is filed) must be
            // chosen. An empty combo text is the only case reported.
            if (cboITRUTaxReturn.Text == "")
            {
                strError = "ITR-U Gen: Please select Option in  Sr.No.11. Are you filing the updated return during the period.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 9;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboITRUTaxReturn";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Conversion.Val reads the leading number of the text and yields 0 for empty or
            // non-numeric text, so a blank income box never triggers this rule. When serial 5 is
            // No, any positive income of the last valid return is reported.
            if (cboITRUAssyr.Text == "No" & Conversion.Val(txtITRUtotInconLastValidRet.Text) > 0.0)
            {
                strError = "PartB-ATI: If ITR-U Gen Sr.No 5 is No then ITR-U Part-B ATI 1B should be zero.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 9;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboITRUAssyr";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // At least one reason for updating must be listed. NonEmptyRowCount of 0 means no row
            // of the reasons sheet holds anything.
            if (sprITRUReasons_Sheet1.NonEmptyRowCount == 0)
            {
                strError = "ITR-U Gen: If ITR-U Gen Sr.No 10 please select item from List.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 9;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprITRUReasons";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // The serial 9 option must be chosen; only an empty combo text is reported.
            if (cboITRUpdatingInc.Text == "")
            {
                strError = "ITR-U Gen: Please select Option in  Sr.No.9.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 9;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboITRUpdatingInc";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // The loop bound is NonEmptyRowCount minus 1, so an empty sheet gives -1 and the body
            // never runs. The same bound style is used by every row loop in this method, and it
            // only reaches rows up to the last non-empty one, so a blank row between filled rows
            // is still visited.
            var loopTo = (short)(sprITRUReasons_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                // For each reason row whose text is not Others and whose value equals 5 or 6
                // (late-bound comparisons through Operators), the tax-credit combo of serial 12
                // must be answered. One message is written per matching row, so two matching rows
                // with an empty combo give two identical messages.
                if (sprITRUReasons_Sheet1.Cells[i, 0].Text != "Others" && Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectEqual(sprITRUReasons_Sheet1.Cells[i, 0].Value, 5, false), Operators.CompareObjectEqual(sprITRUReasons_Sheet1.Cells[i, 0].Value, 6, false))) && cboITRUTaxcredit.Text == "")
                {
                    strError = "ITR-U Gen: Please select Yes/No in SrNo. 12.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 9;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprITRUReasons";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            if (cboITRUAssyr.Text == "No" & Conversion.Val(txtITRUtotInconLastValidRet.Text) > 0.0)
            {
                strError = "PartB-ATI: If ITR-U Gen Sr.No 5 is No then ITR-U Part-B ATI 1B should be zero.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 10;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboITRUAssyr";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Amount payable in Part B-ATI serial 3 must equal the tax payable of Part B-TI. Both
            // are read with Val and compared as doubles, so 1500 and 1500.00 match, and a blank
            // box matches a 0.
            if (Conversion.Val(txtITRUAmtPayable.Text) != Conversion.Val(txtTaxPayable.Text))
            {
                strError = "ITR-U PartB-ATI: SrNo 3 Amount Payable Rs." + txtITRUAmtPayable.Text + " Should be same as Part-B TI Tax Payable Rs. " + txtTaxPayable.Text;
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 10;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtITRUAmtPayable";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Any positive tax still due is reported as unpaid; zero, a negative figure or a blank
            // box (read as 0) passes.
            if (Conversion.Val(txtITRUTaxDue.Text) > 0.0)
            {
                strError = "ITR-U PartB ATI:Tax determined as payable in the return has not been paid.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 10;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtITRUTaxDue";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // The filing code is judged by its text prefix alone: only entries starting with 21
            // pass. An empty combo fails here and again in the blank-code rule further down.
            if (!cboReturnCode.Text.StartsWith("21"))
            {
                strError = "Please select return filing code 21-139(8A) for Updated Return.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnCode";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // With a code starting 21, a new-regime answer of No is reported, so an updated return
            // passes only with Yes, or with a blank answer that the regime-required rule below
            // reports anyway.
            if (cboReturnCode.Text.StartsWith("21") & cboNewTaxRegime.Text == "No")
            {
                strError = "Old Tax Regime not applicable if Return filing after due date.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnCode";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Each filled row of the 80C details sheet needs an identification number in column 1;
            // column 0 holds the amount that GenerateJson exports next to it.
            var loopTo1 = (short)(spr80CDetails_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo1; i++)
            {
                if (spr80CDetails_Sheet1.Cells[i, 1].Text == "")
                {
                    strError = "Deduction-Please Enter Policy/Document Identification no in 80C Details.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80CDetails";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // A house-property interest figure needs the loan schedule behind it: a positive
            // interest box with a schedule total of 0 is reported.
            if (Conversion.Val(txtHpInterest.Text) > 0.0 && Conversion.Val(txttotHPInt.Text) == 0.0)
            {
                strError = "Income Details(HP)-Please Fill Interest on Borrow Capital Detail.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprHPInterest";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // R becomes true when any allowance row's text starts with Sec 10(13A) and carries a
            // positive amount in column 2. It is then compared with the HRA sheet's exemption
            // cell, and once set it stays true for the rest of the loop.
            var R = false;
            if (sprSalAllowance_Sheet1.NonEmptyRowCount > 0)
            {
                var loopTo2 = (short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0; i <= loopTo2; i++)
                {
                    if (sprSalAllowance_Sheet1.Cells[i, 0].Text.StartsWith("Sec 10(13A)") && Conversion.Val(sprSalAllowance_Sheet1.Cells[i, 2].Text) > 0.0)
                    {
                        R = true;
                    }
                }
            }
            // Row 8, column 1 of the HRA sheet holds the eligible exemption, the same cell
            // GenerateJson exports as EligbleExmpAllwncUs13A. A 10(13A) claim with no computed
            // exemption is reported here; the else branch reports the reverse case, so at most one
            // of the two messages is written.
            if (R & Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Text) == 0.0)
            {
                strError = "Income Details(HRA Calculation)-Please check claim HRA u/s 10(13A) in u/s 10 table";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprHPInterest";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            else if (!R & Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Text) > 0.0)
            {
                // Reverse case: the HRA sheet shows an exemption but no allowance row claims it
                // under Sec 10(13A).
                strError = "Income Details(HRA Calculation)-Please check HRA Calculation to claim HRA u/s 10(13A)";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprHPInterest";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // House-property income below -200000 is reported, e.g. -250000 fails while -200000
            // itself passes.
            if (Conversion.Val(txtHouseIncome.Text) < -200000.0)
            {
                strError = "Income Details(HP)-House propery income should not be less than minimum value of -200000.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprHPInterest";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Deduction rows are scanned for section-specific details: column 0 is the section,
            // column 1 the claimed amount, column 3 the other-info text and column 4 the disease
            // name.
            var loopTo3 = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo3; i++)
            {
                // An 80DDB row with a positive claim needs a disease name in column 4; the message
                // quotes the row as the 1-based index i + 1.
                if (sprDeduction_Sheet1.Cells[i, 0].Text == "80DDB" && Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value)) > 0.0 && sprDeduction_Sheet1.Cells[i, 4].Text == "")
                {
                    strError = "Deduction Details-Please select Disease Name at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // For 80CCD1B with a positive claim, the message is written when the other-info
                // text is both non-numeric and not 12 characters long.
                if (sprDeduction_Sheet1.Cells[i, 0].Text == "80CCD1B" && Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value)) > 0.0 && !Versioned.IsNumeric(sprDeduction_Sheet1.Cells[i, 3].Text) && sprDeduction_Sheet1.Cells[i, 3].Text.Length != 12)
                {
                    strError = "Deduction Details-Please enter 12 digit PRAN No in other info at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // For 80GG with a positive claim, column 3 has to hold a 15-character
                // acknowledgement of Form 10BA. Numeric text of any other length fails in the
                // inner branch, and non-numeric text always fails in the else branch, so both
                // write the same message.
                if (sprDeduction_Sheet1.Cells[i, 0].Text == "80GG" && Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value)) > 0.0)
                {
                    if (Versioned.IsNumeric(sprDeduction_Sheet1.Cells[i, 3].Text))
                    {
                        if (sprDeduction_Sheet1.Cells[i, 3].Text.Length != 15)
                        {
                            strError = "Deduction Details-Please enter 15 digit Acknowledgement number of Form 10BA in other info at row no." + Conversions.ToString(i + 1);
                            sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                            sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                            WriteErrorFile(intRow, strError);
                            intRow = intRow + 1;
                        }
                    }
                    else
                    {
                        strError = "Deduction Details-Please enter 15 digit Acknowledgement number of Form 10BA in other info at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
            }
            // Loan rows for house-property interest are checked only when the schedule total is
            // positive. Each filled row needs the lender type, bank name, account number and a
            // loan date that Information.IsDate accepts, and each missing item writes its own
            // message.
            if (Conversion.Val(txttotHPInt.Text) > 0.0)
            {
                var loopTo4 = sprHPInterest_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo4; i++)
                {
                    if (sprHPInterest_Sheet1.Cells[i, 0].Text == "")
                    {
                        strError = "Income Details(HP)-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprHPInterest";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (sprHPInterest_Sheet1.Cells[i, 1].Text == "")
                    {
                        strError = "Income Details(HP)-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprHPInterest";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (sprHPInterest_Sheet1.Cells[i, 2].Text == "")
                    {
                        strError = "Income Details(HP)-Please enter Loan A/c No  at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprHPInterest";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    // Information.IsDate tests whether the text parses as a date under the current
                    // culture settings; an empty cell fails, so a row with no date is reported
                    // here too.
                    if (!Information.IsDate(sprHPInterest_Sheet1.Cells[i, 3].Text))
                    {
                        strError = "Income Details(HP)-Please enter Date of Loan at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprHPInterest";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
            }
            // Same four checks for the 80E education-loan schedule, run only when its total is
            // positive; each failure is tagged group 8 with the sheet name.
            if (Conversion.Val(txtTot80E.Text) > 0.0)
            {
                var loopTo5 = sprInt80E_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo5; i++)
                {
                    if (sprInt80E_Sheet1.Cells[i, 0].Text == "")
                    {
                        strError = "Schedule-80E-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80E";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (sprInt80E_Sheet1.Cells[i, 1].Text == "")
                    {
                        strError = "Schedule-80E-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80E";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (sprInt80E_Sheet1.Cells[i, 2].Text == "")
                    {
                        strError = "Schedule-80E-Please enter Loan A/c No  at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80E";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (!Information.IsDate(sprInt80E_Sheet1.Cells[i, 3].Text))
                    {
                        strError = "Schedule-80E-Please enter Date of Loan at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80E";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
            }
            // Same checks for 80EE. Here each cell text is trimmed first, so a cell holding only
            // spaces counts as empty and is reported, unlike the 80E, 80EEA and 80EEB sheets.
            if (Conversion.Val(txtTot80EE.Text) > 0.0)
            {
                var loopTo6 = sprInt80EE_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo6; i++)
                {
                    if (sprInt80EE_Sheet1.Cells[i, 0].Text.Trim() == "")
                    {
                        strError = "Schedule-80EE-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80EE";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (sprInt80EE_Sheet1.Cells[i, 1].Text.Trim() == "")
                    {
                        strError = "Schedule-80EE-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80EE";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (sprInt80EE_Sheet1.Cells[i, 2].Text.Trim() == "")
                    {
                        strError = "Schedule-80EE-Please enter Loan A/c No  at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80EE";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (!Information.IsDate(sprInt80EE_Sheet1.Cells[i, 3].Text.Trim()))
                    {
                        strError = "Schedule-80EE-Please enter Date of Loan at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80EE";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
            }
            // Same four checks for the 80EEA schedule, run only when its total is positive.
            if (Conversion.Val(txtTot80EEA.Text) > 0.0)
            {
                var loopTo7 = sprInt80EEA_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo7; i++)
                {
                    if (sprInt80EEA_Sheet1.Cells[i, 0].Text == "")
                    {
                        strError = "Schedule-80EEA-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80EEA";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (sprInt80EEA_Sheet1.Cells[i, 1].Text == "")
                    {
                        strError = "Schedule-80EEA-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80EEA";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (sprInt80EEA_Sheet1.Cells[i, 2].Text == "")
                    {
                        strError = "Schedule-80EEA-Please enter Loan A/c No  at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80EEA";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (!Information.IsDate(sprInt80EEA_Sheet1.Cells[i, 3].Text))
                    {
                        strError = "Schedule-80EEA-Please enter Date of Loan From at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80EEA";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
            }
            // Same four checks for the 80EEB schedule, run only when its total is positive.
            if (Conversion.Val(txtTot80EEB.Text) > 0.0)
            {
                var loopTo8 = sprInt80EEB_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo8; i++)
                {
                    if (sprInt80EEB_Sheet1.Cells[i, 0].Text == "")
                    {
                        strError = "Schedule-80EEB-Please select Loan Taken From at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80EEB";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (sprInt80EEB_Sheet1.Cells[i, 1].Text == "")
                    {
                        strError = "Schedule-80EEB-Please enter Bank Name at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80EEB";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (sprInt80EEB_Sheet1.Cells[i, 2].Text == "")
                    {
                        strError = "Schedule-80EEB-Please enter Loan A/c No at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80EEB";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (!Information.IsDate(sprInt80EEB_Sheet1.Cells[i, 3].Text))
                    {
                        strError = "Schedule-80EEB-Please enter Date of Loan at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 8;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprInt80EEB";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
            }
            // Employer category NA is rejected when salary, perquisites and profits in lieu add up
            // to more than 0, so one positive part among the three is enough to report it.
            if (cboEmployerCategory.Text == "Not Applicable : NA" & Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) > 0.0)
            {
                strError = "Nature of Employement Not Applicable-NA not for Salary Income ";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Total income above 5000000 is reported for this form, e.g. 5000001 fails and 5000000
            // passes.
            if (Conversion.Val(txtTotalIncome.Text) > 5000000.0)
            {
                strError = "Assessee's total income should not be greater than Rs 5000000/- for filing ITR-1 ";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtTotalIncome";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Each 80GGC row needs a donation date in column 0, a transaction reference in column
            // 5 and an IFSC in column 6.
            var loopTo9 = spr80GGC_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo9; i++)
            {
                if (spr80GGC_Sheet1.Cells[i, 0].Text == "")
                {
                    strError = "Schedule 80GGC:Please enter the date of donation at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GGC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GGC_Sheet1.Cells[i, 5].Text == "")
                {
                    strError = "Schedule 80GGC:Please enter the Transaction ref.no at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GGC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // The IFSC passes only when it is non-empty and its fifth character (Mid counts
                // from 1) is 0; the length is not tested here, so ABCD0123456 passes and
                // ABCD1123456 fails.
                if (spr80GGC_Sheet1.Cells[i, 6].Text == "" | Strings.Mid(spr80GGC_Sheet1.Cells[i, 6].Text, 5, 1) != "0")
                {
                    strError = "Schedule 80GGC:Please enter the valid 11 digit IFSC code at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GGC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // Disability rows of 80DD: column 0 nature, 2 dependent type, 3 dependent PAN, 4
            // Aadhaar, 5 disability type, 6 acknowledgement number.
            if (spr80DD_Sheet1.NonEmptyRowCount > 0)
            {
                var loopTo10 = spr80DD_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo10; i++)
                {
                    if (spr80DD_Sheet1.Cells[i, 0].Text == "")
                    {
                        strError = "Schedule 80DD:Please select the Nature of Disability at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80DD";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (spr80DD_Sheet1.Cells[i, 2].Text == "")
                    {
                        strError = "Schedule 80DD:Please select the Type of dependent at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80DD";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    // The dependent PAN must be exactly 10 characters; an empty cell fails through
                    // the first test and any other length through the second.
                    if (spr80DD_Sheet1.Cells[i, 3].Text == "" | !(Strings.Len(spr80DD_Sheet1.Cells[i, 3].Text) == 10))
                    {
                        strError = "Schedule 80DD:Please enter the valid PAN No at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80DD";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    // Aadhaar is optional here: only a non-empty value that is not 12 characters
                    // long is reported.
                    if (spr80DD_Sheet1.Cells[i, 4].Text != "" & !(Strings.Len(spr80DD_Sheet1.Cells[i, 4].Text) == 12))
                    {
                        strError = "Schedule 80DD:Please enter the valid 12 digit Aadhar No at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80DD";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (spr80DD_Sheet1.Cells[i, 5].Text == "")
                    {
                        strError = "Schedule 80DD:Please enter the Type of disibility at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80DD";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    // The acknowledgement number is optional too; a non-empty value has to be
                    // exactly 15 characters.
                    if (spr80DD_Sheet1.Cells[i, 6].Text != "" & !(Strings.Len(spr80DD_Sheet1.Cells[i, 6].Text) == 15))
                    {
                        strError = "Schedule 80DD:Please enter the Ack no at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80DD";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
            }
            // 80U rows: column 0 nature, column 2 disability and an optional 15-character
            // acknowledgement in column 3.
            var loopTo11 = spr80U_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo11; i++)
            {
                if (spr80U_Sheet1.Cells[i, 0].Text == "")
                {
                    strError = "Schedule 80U:Please select the Nature of Disability at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80U";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80U_Sheet1.Cells[i, 2].Text == "")
                {
                    strError = "Schedule 80U:Please enter the disibility at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80U";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80U_Sheet1.Cells[i, 3].Text != "" & !(Strings.Len(spr80U_Sheet1.Cells[i, 3].Text) == 15))
                {
                    strError = "Schedule 80U:Please enter the Ack no at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80U";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // Reads the director flag from the first row of dtAssesseeInfo, so that table must
            // hold at least one row or Rows[0] throws. Any value other than No only shows a
            // message box; no validation row is written, so this rule never changes blnErrorFile.
            if (dtAssesseeInfo.Rows[0]["AssDirector"].ToString() != "No")
            {
                TPITRMod1.ShowMessage("\'This ITR is not Applicable for an Assessee either Director in a company or has invested in unlisted equity shares.\'" + Constants.vbCrLf + " For Update, please Go to Assessee Index (Main Screen) and click on 'Update All Assessee' link after that select Yes/No in last column.");
            }
            // The regime question must be answered; an empty combo is reported with group 0.
            if (cboNewTaxRegime.Text == "")
            {
                strError = "PERSONAL INFORMATION : Please select Are you opting for new tax regime u/s 115BAC.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboNewTaxRegime";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // blnNewTaxRegime is the regime recorded in the computation. The combo must agree with
            // it: Yes with the flag false is reported here, No with the flag true in the next
            // rule.
            if (cboNewTaxRegime.Text == "Yes" & !blnNewTaxRegime)
            {
                strError = "PERSONAL INFORMATION : Not Opting new tax regime u/s 115BAC in computation but selected in ITR.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboNewTaxRegime";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboNewTaxRegime.Text == "No" & blnNewTaxRegime)
            {
                strError = "PERSONAL INFORMATION : Opting new tax regime u/s 115BAC in computation but Not selected in ITR.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboNewTaxRegime";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Under the new regime every deduction row with a positive claimed amount other than
            // 80CCDEmployer is reported, one message per row. Since & binds tighter than &&, the
            // regime test short-circuits the rest when it is false.
            var loopTo12 = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo12; i++)
            {
                if (cboNewTaxRegime.Text == "Yes" && sprDeduction_Sheet1.Cells[i, 0].Text != "80CCDEmployer" & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value)) > 0.0)
                {
                    strError = "In case of New Tax Regime only section 80CCDEmployer applicable in Chapter VIA.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // Under the new regime any filled row in the 80G, 80GGA, 80U, 80DD or 80GGC sheets is
            // reported once; | evaluates every count, which are plain property reads.
            if (cboNewTaxRegime.Text == "Yes" & (spr80GA_Sheet1.NonEmptyRowCount > 0 | spr80GB_Sheet1.NonEmptyRowCount > 0 | spr80GC_Sheet1.NonEmptyRowCount > 0 | spr80GD_Sheet1.NonEmptyRowCount > 0 | spr80GGA_Sheet1.NonEmptyRowCount > 0 | spr80U_Sheet1.NonEmptyRowCount > 0 | spr80DD_Sheet1.NonEmptyRowCount > 0 | spr80GGC_Sheet1.NonEmptyRowCount > 0))
            {
                strError = "In case of New Tax Regime Schedule 80G /80GGA/80DD/80U/80GGC Not applicable.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Residential status is taken from the first row of dtAssesseeInfo; any text other
            // than Resident is reported.
            if (dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString() != "Resident")
            {
                strError = "PERSONAL INFORMATION : ITR applicable only for Resident.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtLastName";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Name lengths: first and middle names at most 25 characters each, the surname between
            // 1 and 75.
            if (Strings.Len(txtFirstName.Text) > 25)
            {
                strError = "PERSONAL INFORMATION : First Name upto 25 Character only.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtFirstName";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (Strings.Len(txtMiddleName.Text) > 25)
            {
                strError = "PERSONAL INFORMATION : Middle Name upto 25 Character only.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtMiddleName";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // | evaluates both sides; an empty surname or one longer than 75 characters writes the
            // same message.
            if (txtLastName.Text == string.Empty | Strings.Len(txtLastName.Text) > 75)
            {
                strError = "PERSONAL INFORMATION : Last Name or Surname should not be blank or Upto 75 Character only.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtLastName";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // The PAN box must not be empty; its format is not tested here.
            if (txtPAN.Text == string.Empty)
            {
                strError = "Part A Personal Information  --  PAN should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtPAN";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtAddress1.Text != "" && !BriteRex.API21.Shared.IsValidText(txtAddress1.Text))
            {
                strError = "Part A Personal Information  --  Please enter valid Flat/Door/Block No.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtAddress1";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtAddress2.Text != "" && !BriteRex.API21.Shared.IsValidText(txtAddress2.Text))
            {
                strError = "Part A Personal Information  --  Please enter valid Name of Premises/Building/Village.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtAddress2";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtAddress3.Text != "" && !BriteRex.API21.Shared.IsValidText(txtAddress3.Text))
            {
                strError = "Part A Personal Information  --  Please enter valid Road/Street/Post Office.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtAddress3";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtAddress4.Text != "" && !BriteRex.API21.Shared.IsValidText(txtAddress4.Text))
            {
                strError = "Part A Personal Information  --  Please enter valid Area or Locality.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtAddress4";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtAddress1.Text == string.Empty)
            {
                strError = "Part A Personal Information  --  Flat/Door/Block No. should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtAddress1";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtAddress4.Text == string.Empty)
            {
                strError = "Part A Personal Information  --  Area or Locality should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtAddress4";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtCity.Text == string.Empty)
            {
                strError = "Part A Personal Information  --  Town/City/District should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtCity";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboState.Text == string.Empty)
            {
                strError = "Part A Personal Information  --  State should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboState";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtPIN.Text == string.Empty)
            {
                strError = "Part A Personal Information  --  PIN should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtPIN";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtMobileNo1.Text == string.Empty)
            {
                strError = "Part A Personal Information  --  Mobile No. should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtMobileNo1";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtEmail.Text == string.Empty)
            {
                strError = "Part A Personal Information  --  Email-id should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtEmail";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // A non-empty email goes through TPITRMod1.IsValidEmail; the empty case was reported
            // just above, so each email problem yields one message.
            if (txtEmail.Text != "")
            {
                if (!TPITRMod1.IsValidEmail(txtEmail.Text))
                {
                    strError = "Part A Personal Information  --  Please Enter a valid Email Address";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtEmail";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                else
                {
                    // A valid email also resets the box's background to white.
                    txtEmail.BackColor = System.Drawing.Color.White;
                }
            }
            // Date of birth must parse as a date; the masked text box's content is tested as
            // shown, mask characters included.
            if (!Information.IsDate(mskDOB.Text))
            {
                strError = "Part A Personal Information  --  Date of Birth should be valid date";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "mskDOB";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Employer category must be chosen; the NA category with a professional-tax amount is
            // rejected in the next rule.
            if (cboEmployerCategory.Text == string.Empty)
            {
                strError = "Part A Personal Information  --  Employer Category should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Professional tax above 0 is rejected for category NA, which the category rule above
            // already uses for salary income.
            if (cboEmployerCategory.Text == "Not Applicable : NA" & Conversion.Val(txtSal16iiiDed.Text) > 0.0)
            {
                strError = "Professional Tax not Applicable for Employer Category 'NA'.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Return code and return type must both be chosen.
            if (cboReturnCode.Text == string.Empty)
            {
                strError = "Part A Filling Status  --  Return File Section should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnCode";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboReturnType.Text == string.Empty)
            {
                strError = "Part A Filling Status  --  Return Type should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnType";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // A return whose code text is exactly 17-Revised u/s 139(5) needs the original
            // acknowledgement number (trimmed before the test) and an original filing date that
            // parses.
            if (cboReturnCode.Text == "17-Revised u/s 139(5)")
            {
                if (Strings.Trim(txtAcknowNo.Text) == "")
                {
                    strError = "Part A Personal Information - Enter Original Return File Acknowledgement no in case of Revised Return.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtAcknowNo";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (!Information.IsDate(txtRetDate.Text))
                {
                    strError = "Part A Personal Information - Enter Original Return File Date in case of Revised Return.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtRetDate";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // For that same code, a return type of Original is reported.
            if (cboReturnType.Text == "Original" & cboReturnCode.Text == "17-Revised u/s 139(5)")
            {
                strError = "Part A Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnType";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // The seventh-proviso question must be answered; an empty combo is reported.
            if (cboSevenProvo.Text == "")
            {
                strError = "General Info - Are you filing return of income under Seventh proviso to section 139(1) but otherwise not required to furnish return of income?";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboSevenProvo";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // This block runs only when the electricity answer is Yes.
            if (cboElectric.Text == "Yes")
            {
                if (cboTravelExpenses.Text == "" | cboElectric.Text == "")
                {
                    strError = "General Info - Select Yes/No in deposited amount exceeding Rs. 1 / travel to a foreign country / consumption of electricity during the previous year?";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboElectric";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // Foreign travel marked Yes needs an amount of at least 200000, e.g. 150000 is
                // reported.
                if (cboTravelExpenses.Text == "Yes" & Conversion.Val(txtTravelExpenses.Text) < 200000.0)
                {
                    strError = "General Info - travel to a foreign country exceeding Rs. 2 Lakh.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboTravelExpenses";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // Electricity marked Yes needs an amount of at least 100000, e.g. 80000 is
                // reported.
                if (cboElectric.Text == "Yes" & Conversion.Val(txtElectric.Text) < 100000.0)
                {
                    strError = "General Info - consumption of electricity during the previous year exceeding Rs. 1 Lakh";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtElectric";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // Standard-deduction caps follow the computation's regime flag: 50000 for the old
            // regime and 75000 for the new, so 60000 passes under the new regime and fails under
            // the old.
            if (!blnNewTaxRegime)
            {
                if (Conversion.Val(txtSal16iaDed.Text) > 50000.0)
                {
                    strError = "Salary Detail: old regime Standard deduction upto 50 thousand only.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtSal16iaDed";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            else if (Conversion.Val(txtSal16iaDed.Text) > 75000.0)
            {
                // New-regime cap: anything above 75000 is reported.
                strError = "Salary Detail: New regime Standard deduction upto 75 thousand only.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtSal16iaDed";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Entertainment allowance and professional tax are each capped at 5000, e.g. 5001 is
            // reported.
            if (Conversion.Val(txtSal16iiDed.Text) > 5000.0)
            {
                strError = "Salary Detail: Entretainment allowance upto 5 thousand only.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtSal16iiDed";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (Conversion.Val(txtSal16iiiDed.Text) > 5000.0)
            {
                strError = "Salary Detail: Professional Tax upto 5 thousand only.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtSal16iaDed";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // dblTot collects column 2 of every filled allowance row. A row with no nature
            // selected is reported but its amount still counts in the total.
            dblTot = 0.0;
            var loopTo13 = (short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo13; i++)
            {
                dblTot = dblTot + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalAllowance_Sheet1.Cells[i, 2].Value));
                // The message quotes the 1-based row number i + 1.
                if (sprSalAllowance_Sheet1.Cells[i, 0].Text == "")
                {
                    strError = "Salary Detail: Select item from list in salary allowances in row no. " + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprSalAllowance";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // The allowance total box must equal that sum exactly as doubles, e.g. rows of 1000
            // and 2500 need a total of 3500.
            if (Conversion.Val(txtSalAllow.Text) != dblTot)
            {
                strError = "Salary Detail: Salary allowances total Should be same as Total column.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprSalAllowance";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // For the category Others : OTH, any entertainment allowance above 0 is reported.
            if (Conversion.Val(txtSal16iiDed.Text) > 0.0 & cboEmployerCategory.Text == "Others : OTH")
            {
                strError = "Salary Detail: Deduction claimed under section 16 cannot be more than Rs.5000 in case of assessee is not a government or a PSU employee.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtSal16iiDed";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Any category text containing Pensioners together with professional tax above 0 is
            // reported.
            if (cboEmployerCategory.Text.Contains("Pensioners") & Conversion.Val(txtSal16iiiDed.Text) > 0.0)
            {
                strError = "Salary Detail: Professional tax u/s 16(iii) will not be allowed for Pensioners";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtSalDed";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Municipal tax is accepted only with a non-zero rent or letable value.
            if (Conversion.Val(txtHPMuncipal.Text) > 0.0 & Conversion.Val(txtHPRent.Text) == 0.0)
            {
                strError = "House Property: Gross rent received/ receivable/ letable value is zero or null and assessee is claiming municipal tax.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtHPMuncipal";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // A let-out property needs a rent figure; a rent of 0 with type Let Out is reported.
            if (Conversion.Val(txtHPRent.Text) == 0.0 & cboHPType.Text == "Let Out")
            {
                strError = "House Property: If house property type let out then annual lettable value should be greater than.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtHPRent";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // A loss below -200000 is reported when the property is not let out.
            if (Conversion.Val(txtHouseIncome.Text) < -200000.0 & cboHPType.Text != "Let Out")
            {
                strError = "House Property is Self occupied,loss from HP is more then 2 lakhs.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtHouseIncome";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // The message asks for let out when SelectedIndex is not 0, so index 0 is the let-out
            // entry. With no selection the index is -1, which also reports when rent or municipal
            // tax is non-zero.
            if (cboHPType.SelectedIndex != 0 & (!(Conversion.Val(txtHPRent.Text) == 0.0) | !(Conversion.Val(txtHPMuncipal.Text) == 0.0)))
            {
                strError = "If Rent receive or muncipal tax paid then select House Property is let out. ";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboHPType";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // An empty type with rent, annual value or interest present asks for a type to be
            // chosen.
            if (cboHPType.Text == "" & (!(Conversion.Val(txtHPRent.Text) == 0.0) | !(Conversion.Val(txtHPAnnu.Text) == 0.0) | !(Conversion.Val(txtHpInterest.Text) == 0.0)))
            {
                strError = " Please select type of House Property.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboHPType";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Salary relief under 89A may not exceed the notified retirement income, e.g. income
            // 50000 with relief 60000 is reported.
            if (Conversion.Val(txtSalNotified89A.Text) < Conversion.Val(txtIncreliefus89A.Text))
            {
                strError = "Salary : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtIncreliefus89A";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // dblTot now sums column 2 of the other-sources rows. NOT89A and DIV rows are also
            // compared with the quarterly breakup in sprOSAccruDtls: row 1 holds the NOT89A
            // quarters and row 0 the dividend quarters, each in columns 1 to 5.
            dblTot = 0.0;
            var loopTo14 = (short)(sprOS_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo14; i++)
            {
                dblTot = dblTot + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value));
                if (sprOS_Sheet1.Cells[i, 0].Text == "")
                {
                    strError = "Other Sources : Select Item from list in row no. " + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprOS";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // Value (not display text) is compared, so the code stored in the cell decides the
                // NOT89A and DIV branches.
                if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                {
                    // The row's amount must be at least the relief entered for other sources.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value)) < Conversion.Val(txtIncreliefus89AOS.Text))
                    {
                        strError = "Other Sources : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A.";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtIncreliefus89AOS";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    // The five quarterly cells must add up to the row amount minus that relief,
                    // e.g. an amount of 100000 with relief of 20000 needs quarters summing to
                    // 80000.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 5].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value)) - Conversion.Val(txtIncreliefus89AOS.Text))
                    {
                        strError = "Other Sources : retirement benefit in Other Sources should be equal to sum of 'Quarterly breakup of retirement benefit'";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprOS";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
                // Dividend quarters must add up to the DIV row amount exactly, e.g. quarters of
                // 1000, 2000, 0, 0 and 500 need a row amount of 3500.
                if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "DIV", false) && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 5].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value)))
                {
                    strError = "Other Sources : Dividend income in Other Sources should be equal to sum of 'Quarterly breakup of Dividend Income'";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprOS";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // The other-income box must equal the summed rows minus the 57(iia) deduction, e.g.
            // rows of 30000 and 10000 with 5000 deducted need 35000.
            if (Conversion.Val(txtOtherIncome.Text) != dblTot - Conversion.Val(txtDed57iia.Text))
            {
                strError = "Other Sources : Total should be same as sheet total.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprOS";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            dblTot = 0;
            // At least one bank row is required; with none only this message is written and the
            // per-row checks are skipped.
            if (sprSchBA_Sheet1.NonEmptyRowCount == 0)
            {
                strError = "Please Provide Bank Details.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 3;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprSchBA";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            else
            {
                // For each filled bank row: column 0 IFSC, 1 bank name, 2 account number, 3
                // account type.
                var loopTo15 = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0; i <= loopTo15; i++)
                {
                    // The IFSC tests form an else-if chain, so at most one IFSC message is written
                    // per row: an empty code first, then a fifth character other than 0, then a
                    // length other than 11.
                    if (sprSchBA_Sheet1.Cells[i, 0].Text == "")
                    {
                        strError = "Please Provide IFSC in Bank Detail Row No. " + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 3;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    else if (Strings.Mid(sprSchBA_Sheet1.Cells[i, 0].Text, 5, 1) != "0")
                    {
                        // Mid counts from 1, so this reads the fifth character; e.g. SBIN0001234
                        // passes this step.
                        strError = "Please Provide valid 11 digit IFSC code in Bank Detail Row No. " + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 3;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    else if (Strings.Len(sprSchBA_Sheet1.Cells[i, 0].Text) != 11)
                    {
                        // Reached only when the fifth character is 0; a length other than 11, such
                        // as SBIN000123, is reported here.
                        strError = "Please Provide IFSC 11 Character in Bank Detail Row No. " + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 3;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    else if (Strings.Mid(sprSchBA_Sheet1.Cells[i, 0].Text, 5, 1) != "0")
                    {
                        strError = "Please Provide IFSC Code fifth character should be Zero in Bank Detail Row No " + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 3;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }

                    // Bank name, a numeric account number and an account type are required.
                    // Versioned.IsNumeric rejects an account number containing letters or dashes.
                    if (sprSchBA_Sheet1.Cells[i, 1].Text == "")
                    {
                        strError = "Please Provide Bank Name in Bank Detail Row No. " + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 3;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (sprSchBA_Sheet1.Cells[i, 2].Text == "" | !Versioned.IsNumeric(sprSchBA_Sheet1.Cells[i, 2].Text))
                    {
                        strError = "Please Provide A/c No in Bank Detail Row No. " + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 3;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (sprSchBA_Sheet1.Cells[i, 3].Text == "")
                    {
                        strError = "Please Select Type of Account in Bank Detail Row No. " + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 3;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
            }
            // Only under the old regime, gross total income must equal salary plus house property
            // plus other sources, e.g. 500000 plus -20000 plus 15000 needs 495000.
            if (!blnNewTaxRegime && Conversion.Val(txtGrossTotalIncome.Text) != Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHouseIncome.Text) + Conversion.Val(txtOtherIncome.Text))
            {
                strError = "Gross Total Income is not equal to the Total of Incomes from Salary, House Property & Other Sources.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtGrossTotalIncome";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Total TDS must equal salary TDS plus non-salary TDS plus 26QC TDS, e.g. 10000, 2000
            // and 500 need 12500.
            if (Conversion.Val(txtTDSPaid.Text) != Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text))
            {
                strError = "Total TDS Paid should be equal to Schedule TDS.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtTDSPaid";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Advance tax plus self-assessment tax must equal the total of the tax-payment
            // schedule.
            if (Conversion.Val(txtTotAdvTxAmt.Text) != Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(txtSATaxPaid.Text))
            {
                strError = "Taxes Paid  --  Total of Adv.Tax and SATax in  should be equal to Total of Amount of Taxpayment";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtTotAdvTxAmt";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (Conversion.Val(txtTDSPaid.Text) != Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text))
            {
                strError = "Taxes Paid  --  Total of TDS   should be equal to Total of Amount of TDS16A, TDS16AB and TDS26QC";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtTDSPaid";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Salary TDS rows: column 0 TAN, column 1 employer name, column 3 tax deducted; the
            // column 3 amounts are summed for the check after the loop.
            dblTot = 0.0;
            int I = sprTDS16AB_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
                // An empty TAN or name is reported per row; the row number in the message is i +
                // 1.
                if (sprTDS16AB_Sheet1.Cells[i, 0].Text == string.Empty)
                {
                    strError = "TDS-Row(" + (i + 1) + ")  --  TAN of Employer should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16AB";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (sprTDS16AB_Sheet1.Cells[i, 1].Text == string.Empty)
                {
                    strError = "TDS-Row(" + (i + 1) + ")  --  Name of Employer should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16AB";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                dblTot = dblTot + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16AB_Sheet1.Cells[i, 3].Value));
            }
            // The summed salary TDS must equal the salary TDS box.
            if (dblTot != Conversion.Val(txtTotTaxDeductedFrmSal.Text))
            {
                strError = "Schedule TDS1: Salary TDS should be same as Sheet total.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16AB";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Non-salary TDS rows: column 0 TAN, 1 deductor name, 2 amount subject to deduction, 3
            // year, 4 tax deducted, 5 amount claimed this year, 6 section.
            dblTot = 0.0;
            I = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
                // The TAN is tested by length alone: anything but 10 characters, including an
                // empty cell, is reported.
                if (Strings.Len(sprTDS16A_Sheet1.Cells[i, 0].Text) != 10)
                {
                    strError = "TDS-Row(" + (i + 1) + ")  --  TAN of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (sprTDS16A_Sheet1.Cells[i, 1].Text == string.Empty)
                {
                    strError = "TDS-Row(" + (i + 1) + ")  --  Name of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // A negative amount subject to deduction is reported.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 2].Value)) < 0.0)
                {
                    strError = "Non-salary TDS-Row(" + (i + 1) + ")  --  Negative Amount no allowed";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (sprTDS16A_Sheet1.Cells[i, 3].Text == "")
                {
                    // The suggested default year is the first four characters of strAY read as a
                    // number minus 1, so an assessment-year text beginning with year N suggests N
                    // - 1.
                    strError = "TDS-Row(" + (i + 1) + ")  --  Enter Financial Year in which TDS deducted.Default is." + (Conversion.Val(Strings.Left(TPITRMod1.strAY, 4)) - 1.0);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // The amount subject to deduction may not be below the tax deducted, e.g. 40000
                // with 50000 deducted is reported.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 2].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 4].Value)))
                {
                    strError = "TDS-Row(" + (i + 1) + ")  --  Amount which is subject to tax deduction should not be less than the amount of the deduction";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // Tax deducted and tax claimed must be equal on each row.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 4].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 5].Value)))
                {
                    strError = "Schedule TDS2: Total Tax Deducted and Claimed for this year should be same in Row No." + (i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // Only the claimed column 5 is summed; the sum is compared with the non-salary
                // claimed box after the loop.
                dblTot += Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 5].Value));
                if (sprTDS16A_Sheet1.Cells[i, 6].Text == "")
                {
                    strError = "TDS-Row(" + (i + 1) + ")  --  Section code should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // The summed claims must equal the non-salary TDS claimed box.
            if (dblTot != Conversion.Val(txtTotAmtClaimed.Text))
            {
                strError = "Schedule TDS2: TDS should be same as Sheet total.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // 26QC rows: column 0 tenant PAN, 1 Aadhaar, 2 name, 3 amount, 4 year, 5 deducted, 6
            // claimed, 7 section; column 6 is summed.
            dblTot = 0.0;
            I = sprTDS26QC_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
                // The tenant PAN is tested by length alone; anything but 10 characters is
                // reported.
                if (Strings.Len(sprTDS26QC_Sheet1.Cells[i, 0].Text) != 10)
                {
                    strError = "TDS-Row(" + (i + 1) + ")  --  PAN of Tenant should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (sprTDS26QC_Sheet1.Cells[i, 2].Text == string.Empty)
                {
                    strError = "TDS-Row(" + (i + 1) + ")  --  Name of Tenant should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (sprTDS26QC_Sheet1.Cells[i, 7].Text == "")
                {
                    strError = "TDS-Row(" + (i + 1) + ")  --  Section code should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 3].Value)) < 0.0)
                {
                    strError = "TDs from 26QC -Row(" + (i + 1) + ")  --  Negative Amount no allowed";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (sprTDS26QC_Sheet1.Cells[i, 4].Text == "")
                {
                    strError = "TDS26QC - Row(" + (i + 1) + ")  --  Enter Financial Year in which TDS deducted.Default is." + (Conversion.Val(Strings.Left(TPITRMod1.strAY, 4)) - 1.0);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // Deducted and claimed must match on each 26QC row.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 5].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 6].Value)))
                {
                    strError = "Schedule TDS3: Total Tax Deducted and Claimed for this year should be same in Row No." + (i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS26QC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                dblTot = dblTot + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 6].Value));
            }
            // The summed 26QC claims must equal the 26QC box.
            if (dblTot != Conversion.Val(txtTDS26QC.Text))
            {
                strError = "Schedule TDS3: TDS should be same as Sheet total.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // TCS rows: column 0 TAN, 1 collector name, 3 collection year.
            I = sprTCS_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
                // As with TDS, a TAN whose length is not 10 is reported, including an empty one.
                if (Strings.Len(sprTCS_Sheet1.Cells[i, 0].Text) != 10)
                {
                    strError = "TCS-Row(" + (i + 1) + ")  --  TAN of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTCS";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (sprTCS_Sheet1.Cells[i, 1].Text == string.Empty)
                {
                    strError = "TCS-Row(" + (i + 1) + ")  --  Name of Deductor should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTCS";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 2].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 2].Value)))
                {
                    strError = "TCS-Row(" + (i + 1) + ")  --  Amount which is subject to Tax Collection should not be less than the amount of the Tax Collected";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTCS";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // An empty collection year is reported.
                if (sprTCS_Sheet1.Cells[i, 3].Text == string.Empty)
                {
                    strError = "TCS-Row(" + (i + 1) + ")  --  Tax Collected Year in YYYY format (4 character og Financial Year)";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTCS";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // Tax-payment rows: column 0 payment type, 1 BSR code, 2 date, 3 challan serial, 4
            // amount; the amounts are summed for the total check.
            dblTot = 0.0;
            I = sprTxPayment_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
                // The BSR code must be exactly 7 characters; empty or shorter text is reported.
                if (Strings.Len(sprTxPayment_Sheet1.Cells[i, 1].Text) != 7)
                {
                    strError = "Tax Payments-Row(" + (i + 1) + ")  --  BSR Code should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTxPayment";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (sprTxPayment_Sheet1.Cells[i, 2].Text == "")
                {
                    strError = "Tax Payments-Row(" + (i + 1) + ")  --  Date of Credit should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTxPayment";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }

                // The type-against-date tests run only when the date parses. Conversions.ToDate
                // reads both the cell and the fixed year-end literal under the current culture, so
                // the day and month order of that literal depends on it.
                if (Information.IsDate(sprTxPayment_Sheet1.Cells[i, 2].Text))
                {
                    // Advance-tax rows dated after the fixed year-end are reported.
                    if (sprTxPayment_Sheet1.Cells[i, 0].Text == "Advance Tax" & DateTime.Compare(Conversions.ToDate(sprTxPayment_Sheet1.Cells[i, 2].Text.ToString()), Conversions.ToDate("31/03/2025")) > 0)
                    {
                        strError = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(i + 1) + " of Tax Paid.Adv Tax date of deposit should be between 01/04/2024 and 31/03/2025.";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTxPayment";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    // Self-assessment rows dated before that year-end are reported; a payment
                    // dated exactly on it passes both tests.
                    if (sprTxPayment_Sheet1.Cells[i, 0].Text == "SA Tax" & DateTime.Compare(Conversions.ToDate(sprTxPayment_Sheet1.Cells[i, 2].Text.ToString()), Conversions.ToDate("31/03/2025")) < 0)
                    {
                        strError = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(i + 1) + " of Tax Paid. SA Tax date of deposit should be after 31/03/2025 for A.Y 2025-26";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTxPayment";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }


                // The challan serial must be present and at most 5 characters, e.g. 123456 is
                // reported.
                if (sprTxPayment_Sheet1.Cells[i, 3].Text == "" || sprTxPayment_Sheet1.Cells[i, 3].Text.Length > 5)
                {
                    strError = "Tax Payments-Row(" + (i + 1) + ")  --  Challan Sr. No. should not be Blank or upto 5 Character only.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTxPayment";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                dblTot = dblTot + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTxPayment_Sheet1.Cells[i, 4].Value));
            }
            // The payment total box must equal the summed amounts.
            if (Conversion.Val(txtTotAdvTxAmt.Text) != dblTot)
            {
                strError = "Tax Payments- Sheet total should be same as total.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTxPayment";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // 80GGA rows: clause, donee name, address, city, state, PIN and PAN in columns 0 to 6;
            // each empty cell writes its own message.
            var loopTo16 = (short)(spr80GGA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo16; i++)
            {
                if (spr80GGA_Sheet1.Cells[i, 0].Text == "")
                {
                    strError = "Schedule 80GGA: Select clause in row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GGA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GGA_Sheet1.Cells[i, 1].Text == "")
                {
                    strError = "Schedule 80GGA: enter Donee name in row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GGA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GGA_Sheet1.Cells[i, 2].Text == "")
                {
                    strError = "Schedule 80GGA: enter Address in row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GGA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GGA_Sheet1.Cells[i, 3].Text == "")
                {
                    strError = "Schedule 80GGA: enter city/Town/District in row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GGA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GGA_Sheet1.Cells[i, 4].Text == "")
                {
                    strError = "Schedule 80GGA: select state in row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GGA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GGA_Sheet1.Cells[i, 5].Text == "")
                {
                    strError = "Schedule 80GGA: Pin in row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GGA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GGA_Sheet1.Cells[i, 6].Text == "")
                {
                    strError = "Schedule 80GGA: enter PAN in row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GGA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // 80G rows of the 100% category without limit: name, address, city, state, PIN and PAN
            // in columns 0 to 5, cash amount in column 7.
            I = spr80GA_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
                if (spr80GA_Sheet1.Cells[i, 0].Text == string.Empty)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + (i + 1) + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GA_Sheet1.Cells[i, 1].Text == string.Empty)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + (i + 1) + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GA_Sheet1.Cells[i, 2].Text == string.Empty)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + (i + 1) + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GA_Sheet1.Cells[i, 3].Text == string.Empty)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + (i + 1) + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GA_Sheet1.Cells[i, 4].Text == string.Empty)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + (i + 1) + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GA_Sheet1.Cells[i, 5].Text == string.Empty)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + (i + 1) + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // The cash amount is compared late-bound with 2000; more than 2000 in cash is
                // reported, e.g. 2001.
                if (Operators.ConditionalCompareObjectGreater(spr80GA_Sheet1.Cells[i, 7].Value, 2000, false))
                {
                    strError = "If Donation in cash is more than Rs.2000,80GA Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                // The donee PAN is compared exactly, case included, with the verification PAN; two
                // equal texts, empty ones included, are reported.
                if (txtVerificationPAN.Text == spr80GA_Sheet1.Cells[i, 5].Text)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + (i + 1) + ") -- Donee PAN should not be same as Assessee PAN";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // The 50% category repeats the 80G checks for spr80GB, and the two blocks after it do
            // the same for spr80GC and spr80GD.
            I = spr80GB_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
                if (spr80GB_Sheet1.Cells[i, 0].Text == string.Empty)
                {
                    strError = "80G-50% deduction without qualifying limit Row(" + (i + 1) + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (Operators.ConditionalCompareObjectGreater(spr80GB_Sheet1.Cells[i, 7].Value, 2000, false))
                {
                    strError = "If Donation in cash is more than Rs.2000,80GB Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GB_Sheet1.Cells[i, 1].Text == string.Empty)
                {
                    strError = "80G-50% deduction without qualifying limit Row(" + (i + 1) + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GB_Sheet1.Cells[i, 2].Text == string.Empty)
                {
                    strError = "80G-50% deduction without qualifying limit Row(" + (i + 1) + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GB_Sheet1.Cells[i, 3].Text == string.Empty)
                {
                    strError = "80G-50% deduction without qualifying limit Row(" + (i + 1) + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GB_Sheet1.Cells[i, 4].Text == string.Empty)
                {
                    strError = "80G-50% deduction without qualifying limit Row(" + (i + 1) + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GB_Sheet1.Cells[i, 5].Text == string.Empty)
                {
                    strError = "80G-50% deduction without qualifying limit Row(" + (i + 1) + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (txtVerificationPAN.Text == spr80GB_Sheet1.Cells[i, 5].Text)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + (i + 1) + ") -- Donee PAN should not be same as Assessee PAN";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GB";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            I = spr80GC_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
                if (spr80GC_Sheet1.Cells[i, 0].Text == string.Empty)
                {
                    strError = "80G-100% deductionsubject to qualifying limit Row(" + (i + 1) + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (Operators.ConditionalCompareObjectGreater(spr80GC_Sheet1.Cells[i, 7].Value, 2000, false))
                {
                    strError = "If Donation in cash is more than Rs.2000,80GC Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GC_Sheet1.Cells[i, 1].Text == string.Empty)
                {
                    strError = "80G-100% deductionsubject to qualifying limit Row(" + (i + 1) + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GC_Sheet1.Cells[i, 2].Text == string.Empty)
                {
                    strError = "80G-100% deductionsubject to qualifying limit Row(" + (i + 1) + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GC_Sheet1.Cells[i, 3].Text == string.Empty)
                {
                    strError = "80G-100% deductionsubject to qualifying limit Row(" + (i + 1) + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GC_Sheet1.Cells[i, 4].Text == string.Empty)
                {
                    strError = "80G-100% deductionsubject to qualifying limit Row(" + (i + 1) + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GC_Sheet1.Cells[i, 5].Text == string.Empty)
                {
                    strError = "80G-100% deductionsubject to qualifying limit Row(" + (i + 1) + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (txtVerificationPAN.Text == spr80GC_Sheet1.Cells[i, 5].Text)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + (i + 1) + ") -- Donee PAN should not be same as Assessee PAN";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            I = spr80GD_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
                if (spr80GD_Sheet1.Cells[i, 0].Text == string.Empty)
                {
                    strError = "80G-50% deductionsubject to qualifying limit Row(" + (i + 1) + ") -- Name should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (Operators.ConditionalCompareObjectGreater(spr80GD_Sheet1.Cells[i, 7].Value, 2000, false))
                {
                    strError = "If Donation in cash is more than Rs.2000,80GD Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GD_Sheet1.Cells[i, 1].Text == string.Empty)
                {
                    strError = "80G-50% deductionsubject to qualifying limit Row(" + (i + 1) + ") -- Address should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GD_Sheet1.Cells[i, 2].Text == string.Empty)
                {
                    strError = "80G-50% deductionsubject to qualifying limit Row(" + (i + 1) + ") -- City should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GD_Sheet1.Cells[i, 3].Text == string.Empty)
                {
                    strError = "80G-50% deductionsubject to qualifying limit Row(" + (i + 1) + ") -- State should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GD_Sheet1.Cells[i, 4].Text == string.Empty)
                {
                    strError = "80G-50% deductionsubject to qualifying limit Row(" + (i + 1) + ") -- PIN should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (spr80GD_Sheet1.Cells[i, 5].Text == string.Empty)
                {
                    strError = "80G-50% deductionsubject to qualifying limit Row(" + (i + 1) + ") -- PAN should not be Blank";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (txtVerificationPAN.Text == spr80GD_Sheet1.Cells[i, 5].Text)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + (i + 1) + ") -- Donee PAN should not be same as Assessee PAN";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GD";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // Total 80G cash donations above 2000 are reported in addition to the per-row cash
            // checks.
            if (Conversion.Val(txtTotalCashDonat80G.Text) > 2000.0)
            {
                strError = "Deduction u/s 80G is not allowed for donation made in cash above Rs. 2,000/-.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GD";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Total 80GGA cash above 2000 is reported.
            if (Conversion.Val(txt80GGACash.Text) > 2000.0)
            {
                strError = "Deduction u/s 80GGA is not allowed for donation made in cash above Rs. 2,000/-.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GGA";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // flag80TTX counts deduction rows claiming 80TTA or 80TTB; dblTot collects
            // savings-account interest only, and dblInterestOS savings plus deposit interest.
            var flag80TTX = default(short);
            double dblInterestOS = 0.0;
            dblTot = 0.0;
            var loopTo17 = (short)(sprOS_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo17; i++)
            {
                // Rows are matched on their display text, so only these two exact descriptions
                // count as interest.
                if (sprOS_Sheet1.Cells[i, 0].Text == "Interest from Saving Account")
                {
                    dblTot = dblTot + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value));
                    dblInterestOS += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value));
                }
                else if (sprOS_Sheet1.Cells[i, 0].Text == "Interest from Deposit(Bank/Post Office/Cooperative Society)")
                {
                    dblInterestOS += Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value));
                }
            }
            // Each deduction row's column 2 (the allowed amount) is compared with its schedule or
            // limit. The 80D test stands on its own, while the chain from 80G onward means a row
            // enters at most one of those branches.
            var loopTo18 = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo18; i++)
            {
                // A row with no section selected is reported with its 1-based number.
                if (sprDeduction_Sheet1.Cells[i, 0].Text == "")
                {
                    strError = "Deduction Chapter VIA : Please select section in row no. " + (i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (sprDeduction_Sheet1.Cells[i, 0].Text == "80D")
                {
                    // The 80D amount may not exceed the eligible amount worked out in schedule
                    // 80D.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) > Conversion.Val(txtEligibleAmountOfDedn.Text))
                    {
                        strError = "Schedule 80D : Deduction 80D Amount in Chalp-VIA and Schedule 80D is not matching. Please check whether you have given 80D Details or not";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    // && binds looser than |, so this reads: a positive 80D amount and either
                    // senior-citizen flag left empty.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) > 0.0 && cboSeniorCitizenFlag.Text == "" | cboParentsSeniorCitizenFlag.Text == "")
                    {
                        strError = "Schedule 80D : Please select Yes/No.";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
                if (sprDeduction_Sheet1.Cells[i, 0].Text == "80G")
                {
                    // The 80G amount may not exceed the eligible total of schedule 80G; a zero
                    // amount is never reported.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) > Conversion.Val(txtTotEligibleDonat80G.Text) & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) > 0.0)
                    {
                        strError = "Schedule 80G : Deduction 80G Amount in Chalp-VIA and Schedule 80G is not matching. Please check whether you have given 80G Details or not";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
                else if (sprDeduction_Sheet1.Cells[i, 0].Text == "80GGA")
                {
                    // The 80GGA amount must equal the eligible 80GGA total exactly.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) != Conversion.Val(txt80GGAEligibleDon.Text))
                    {
                        strError = "Schedule 80GGA : Deduction 80GGA Amount in Chalp-VIA and Schedule 80GGA is not matching. Please check whether you have given 80GGA Details or not";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
                else if (sprDeduction_Sheet1.Cells[i, 0].Text == "80CCDEmployeeOrSE" & Conversion.Val(txtSalNet.Text) * 0.1 + 10.0 < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)))
                {
                    // The limit is 10% of net salary plus 10 of tolerance, e.g. net salary 600000
                    // allows up to 60010.
                    if (Conversion.Val(txtSalNet.Text) * 0.1 + 10.0 < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)))
                    {
                        strError = "Deduction under chapter VI A : section 80CCDEmployeeOrSE Allow upto 10% of salary.";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
                else if (sprDeduction_Sheet1.Cells[i, 0].Text == "80CCDEmployer")
                {
                    // Under the old regime, State or Central Government employers allow 14% and
                    // others 10%; under the new regime 14% applies to every category, each with
                    // the same 10 of tolerance. E.g. net salary 500000 allows 70010 or 50010.
                    if (!blnNewTaxRegime)
                    {
                        if (cboEmployerCategory.Text == "State Government : SGOV" | cboEmployerCategory.Text == "Central Government : CGOV")
                        {
                            if (Conversion.Val(txtSalNet.Text) * 0.14 + 10.0 < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)))
                            {
                                strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central/State Govt Employer";
                                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                                WriteErrorFile(intRow, strError);
                                intRow = intRow + 1;
                            }
                        }
                        else if (Conversion.Val(txtSalNet.Text) * 0.1 + 10.0 < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)))
                        {
                            // Other categories under the old regime, at 10%.
                            strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 10% for Others.";
                            sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                            sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                            WriteErrorFile(intRow, strError);
                            intRow = intRow + 1;
                        }
                    }
                    else if (Conversion.Val(txtSalNet.Text) * 0.14 + 10.0 < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)))
                    {
                        // New regime, at 14% for all categories.
                        strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 14% for Others.";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
                else if (sprDeduction_Sheet1.Cells[i, 0].Text == "80CCG" & Conversion.Val(txtGrossTotalIncome.Text) > 1200000.0)
                {
                    // 80CCG is refused when gross total income exceeds 1200000.
                    strError = "Assessee cannot claim deduction u/s 80CCG, If assessee's Gross total income is more than Rs. 1200000/- ";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                else if (sprDeduction_Sheet1.Cells[i, 0].Text == "80TTA" & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) > 0.0 & dblTot == 0.0)
                {
                    // 80TTA claimed while dblTot, the savings-account interest, is 0.
                    strError = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                else if (sprDeduction_Sheet1.Cells[i, 0].Text == "80TTB" & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) > dblInterestOS)
                {
                    // 80TTB claimed above dblInterestOS, the savings plus deposit interest, e.g.
                    // 60000 claimed against 45000 of interest.
                    strError = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                else if (sprDeduction_Sheet1.Cells[i, 0].Text == "80TTA" & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) > 0.0)
                {
                    // The counting branches are reached only when the error branches above did not
                    // match, so a row already reported is not counted; two or more counted rows
                    // mean both sections are in use.
                    flag80TTX = (short)(flag80TTX + 1);
                }
                else if (sprDeduction_Sheet1.Cells[i, 0].Text == "80TTB" & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) > 0.0)
                {
                    flag80TTX = (short)(flag80TTX + 1);
                }
            }
            // Two or more counted rows are reported once.
            if (flag80TTX >= 2)
            {
                strError = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Ressident).";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // Verification details: name, capacity, father's name, place and PAN.
            if (txtFullName.Text == string.Empty)
            {
                strError = "Verification  --  Name of Verified Person should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 5;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtFullName";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboCapacity.Text == string.Empty | !cboCapacity.Text.Contains("-"))
            {
                strError = "Verification  --  Capacity of Authorised Person";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 5;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboCapacity";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtFatherName.Text == string.Empty)
            {
                strError = "Verification  --  Name of Father should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 5;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtFatherName";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtFormPlace.Text == string.Empty)
            {
                strError = "Verification  --  Place should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 5;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtFormPlace";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtVerificationPAN.Text == string.Empty)
            {
                strError = "Verification  --  PAN should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 5;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtVerificationPAN";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // A positive tax with a total income of 0 is reported.
            if (Conversion.Val(txtTotalIncome.Text) == 0.0 & Conversion.Val(txtTaxPayableIncome.Text) > 0.0)
            {
                strError = "Tax computation has been disclosed but Gross Total Income is nil.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtTotalIncome";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            // The 234F fee may not exceed 10000.
            if (Conversion.Val(txtInterest234F.Text) > 10000.0)
            {
                strError = "Tax Computation: Penalty u/s 234F should be less than 10000(Ten Thousand).";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtHPRent";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            dblTot = 0.0;
            var loopTo19 = (short)(sprExemptIncome_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo19; i++)
            {
                // Each filled exempt-income row needs its nature selected.
                if (Operators.ConditionalCompareObjectEqual(sprExemptIncome_Sheet1.Cells[i, 0].Text, "", false))
                {
                    strError = "Exempt Income: Select Nature of Income in Exempt income";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }

                // Late-bound checks on the code in column 0 and the amount in column 2: AGRI above
                // 5001 is reported, so 5001 passes and 5002 fails.
                if (Conversions.ToBoolean(RuntimeHelpers.GetObjectValue(Operators.AndObject(Operators.ConditionalCompareObjectEqual(sprExemptIncome_Sheet1.Cells[i, 0].Value, "AGRI", false), Operators.ConditionalCompareObjectGreater(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[i, 2].Value)), 5001d, false)))))
                {
                    strError = "Exempt Income: If Agricultural income is more than Rs. 5000/-, use ITR-2";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }

                // A 10(34) amount above 1000001 is reported.
                if (Conversions.ToBoolean(RuntimeHelpers.GetObjectValue(Operators.AndObject(Operators.ConditionalCompareObjectEqual(sprExemptIncome_Sheet1.Cells[i, 0].Value, "10(34)", false), Operators.ConditionalCompareObjectGreater(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[i, 2].Value)), 1000001d, false)))))
                {
                    strError = "Exempt Income: Dividend Income u/s 10(34) shown as exempt cannot be more than Rs.1000000/- and cannot be selected more than one time.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }

                // Both 10(10B) provisos are capped: above 500000 is reported, e.g. 500001.
                if (Conversions.ToBoolean(RuntimeHelpers.GetObjectValue(Operators.AndObject(Operators.ConditionalCompareObjectEqual(sprExemptIncome_Sheet1.Cells[i, 0].Value, "10(10B)(i)", false), Operators.ConditionalCompareObjectGreater(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[i, 2].Value)), 500000d, false)))))
                {
                    strError = "Exempt Income: Claim of Sec 10(10B) First proviso - Compensation limit notified by CG in the Official Gazette cannot exceed Rs. 5 Lakhs.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }

                if (Conversions.ToBoolean(RuntimeHelpers.GetObjectValue(Operators.AndObject(Operators.ConditionalCompareObjectEqual(sprExemptIncome_Sheet1.Cells[i, 0].Value, "10(10B)(ii)", false), Operators.ConditionalCompareObjectGreater(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[i, 2].Value)), 500000d, false)))))
                {
                    strError = "Exempt Income: Second proviso - Compensation under scheme approved by the Central Government scheme cannot exceed Rs. 5 lakhs.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            // Rules that apply only when the regime combo is Yes.
            if (cboNewTaxRegime.Text == "Yes")
            {
                // Entertainment allowance or professional tax above 0 is reported once.
                if (Conversion.Val(txtSal16iiDed.Text) > 0.0 | Conversion.Val(txtSal16iiiDed.Text) > 0.0)
                {
                    strError = "If opted New Tax Regime then Professional Tax and Entertainment allowance not allowable.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnCode";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }

                var loopTo20 = sprSalAllowance_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo20; i++)
                {
                    // Under the new regime the transport allowance code 10(14)(ii)(115BAC) is
                    // capped at 38400, e.g. 40000 is reported.
                    if (Conversions.ToBoolean(RuntimeHelpers.GetObjectValue(Operators.AndObject(Operators.ConditionalCompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(14)(ii)(115BAC)", false), Operators.ConditionalCompareObjectGreater(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalAllowance_Sheet1.Cells[i, 2].Value)), 38400d, false)))))
                    {
                        strError = "If opted New Tax Regime then Exempt allowance under Section 10(14)(ii) - Transport allowance granted to certain physically handicapped assessee should not exceed Rs 38,400.";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnCode";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }

                    // The four codes 10(5), 10(13A), 10(14)(i) and 10(14)(ii) are reported
                    // whatever their amount.
                    if (Conversions.ToBoolean(RuntimeHelpers.GetObjectValue(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.ConditionalCompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(5)", false), Operators.ConditionalCompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(13A)", false)), Operators.ConditionalCompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(14)(i)", false)), Operators.ConditionalCompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(14)(ii)", false)))))
                    {
                        strError = "If opted New Tax Regime then exemption u/s 10(5) / 10(13A) / 10(14)(i) / 10(14)(ii) not allowable.";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnCode";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }

                // Interest on a self-occupied or untyped property is reported.
                if (Conversion.Val(txtHpInterest.Text) > 0.0 & (cboHPType.Text == "Self-Occupied" | cboHPType.Text == ""))
                {
                    strError = "If opted New Tax Regime then Interest on borrowed capital not allowable for Self-Occupied property.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnCode";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }

                if (cboReturnCode.Text.StartsWith("12") & cboNewTaxRegime.Text == "No")
                {
                    strError = "Old Tax Regime not applicable if Return filing after due date.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnCode";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }

                var loopTo21 = sprExemptIncome_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo21; i++)
                {
                    // Every 10(17) row is reported, one message per row.
                    if (sprExemptIncome_Sheet1.Cells[i, 0].Text == "10(17)")
                    {
                        strError = "Exempt Income- In case of New Tax Regime exemption u/s 10(17) not allowable.";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
            }

            // Any non-empty validation row marks the run as failed.
            if (sprValidation_Sheet1.NonEmptyRowCount > 0)
            {
                blnErrorFile = false;
            }
            // intButton 0 without errors: success message, then the comparison report, then
            // return.
            if (blnErrorFile & intButton == 0)
            {
                Interaction.MsgBox("Data Validation Successfully.", MsgBoxStyle.OkOnly);
                ComputationDetails();
                return;
            }
            // intButton 1 with errors: the file was already written, so the message quotes
            // filePath, and tab index 11 is shown.
            if (!blnErrorFile & intButton == 1)
            {
                Interaction.MsgBox("Json file Generated in " + filePath + " but Error found During Validation.", MsgBoxStyle.Critical);
                ITRTab.SelectTab(11);
                return;
            }
            // intButton 1 without errors runs the JSON validator on the written file and the
            // comparison report, then warns when tax is still payable.
            if (blnErrorFile & intButton == 1)
            {
                MessageBox.Show("Json file Generated Successfully", "GalreRen IT A.Y. " + TPITRMod1.strAY);
                // The form code 1U and the file path are handed to JsonValidationSW.ITRSelection.
                var jsonValidation = new JsonValidationSW();
                jsonValidation.ITRSelection("1U", filePath);
                ComputationDetails();
                if (Conversion.Val(txtTaxPayable.Text) > 0.0)
                {
                    Interaction.MsgBox("Json File is a valid Json File. But Return showing the Tax Payable amount make sure that you have given the payment details (SA Tax, Adv Tax details) or not." + Constants.vbCrLf + "Please confirm the Acknowledgement Generated by this file before submitting the return", MsgBoxStyle.Critical);
                }
                else
                {
                    Interaction.MsgBox("Valid Json File Genarated." + Constants.vbCrLf + " It is recommended to verify your return & acknowledgement before uploading or submitting the return.", MsgBoxStyle.Information);
                }
                // Unless blnNonAck is set, the acknowledgement handler runs with null sender and
                // arguments, bw is started with RunWorkerAsync, and the method returns.
                if (!blnNonAck)
                {
                    PicNonEReturnAckno_Click(null, null);
                    bw.RunWorkerAsync();
                    return;
                }
            }
            else
            {
                // Reached when errors exist with intButton other than 1, or when no errors exist
                // with intButton other than 0 and 1: tab index 11 is shown.
                ITRTab.SelectTab(11);
            }
        }
        /// <summary>
        /// Empties the schedule sheets and every tab page's controls so that values from an earlier
        /// return cannot mix with imported or computed ones. ClearRange with the last argument true
        /// clears data only over the non-empty block and keeps the row count, whereas setting
        /// RowCount to 0 and back removes the rows and leaves that many blank ones.
        /// </summary>
        void ClearForm()
        {


            sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, true);
            sprTDS16AB_Sheet1.ClearRange(0, 0, sprTDS16AB_Sheet1.NonEmptyRowCount, sprTDS16AB_Sheet1.NonEmptyColumnCount, true);
            sprTDS16A_Sheet1.ClearRange(0, 0, sprTDS16A_Sheet1.NonEmptyRowCount, sprTDS16A_Sheet1.NonEmptyColumnCount, true);

            // TCS, 26QC and tax payments come back with two blank rows; most other sheets come
            // back with one.
            sprTCS_Sheet1.RowCount = 0;
            sprTCS_Sheet1.RowCount = 2;
            sprTDS26QC_Sheet1.RowCount = 0;
            sprTDS26QC_Sheet1.RowCount = 2;
            sprExemptIncome_Sheet1.ClearRange(0, 0, sprExemptIncome_Sheet1.NonEmptyRowCount, sprExemptIncome_Sheet1.NonEmptyColumnCount, true);
            sprTxPayment_Sheet1.RowCount = 0;
            sprTxPayment_Sheet1.RowCount = 2;
            sprSal89A_Sheet1.RowCount = 0;
            sprSal89A_Sheet1.RowCount = 1;


            spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, true);
            spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, true);
            spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, true);
            spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, true);
            sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, true);
            sprSalAllowance_Sheet1.RowCount = 0;
            sprSalAllowance_Sheet1.RowCount = 1;
            sprOS_Sheet1.RowCount = 0;
            sprOS_Sheet1.RowCount = 1;
            sprExemptIncome_Sheet1.RowCount = 0;
            sprExemptIncome_Sheet1.RowCount = 1;
            spr80GGA_Sheet1.RowCount = 0;
            spr80GGA_Sheet1.RowCount = 1;
            // Blanks the five quarterly cells of row 0, the dividend breakup read by GenerateJson
            // and by the validation.
            sprOSAccruDtls_Sheet1.Cells[0, 1].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 2].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 3].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 4].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 5].Text = "";
            spr80GGC_Sheet1.ClearRange(0, 0, spr80GGC_Sheet1.NonEmptyRowCount, spr80GGC_Sheet1.NonEmptyColumnCount, true);

            spr80DD_Sheet1.ClearRange(0, 0, spr80DD_Sheet1.NonEmptyRowCount, spr80DD_Sheet1.NonEmptyColumnCount, true);
            spr80U_Sheet1.ClearRange(0, 0, spr80U_Sheet1.NonEmptyRowCount, spr80U_Sheet1.NonEmptyColumnCount, true);
            spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.NonEmptyRowCount, spr80CDetails_Sheet1.NonEmptyColumnCount, true);

            sprHPInterest_Sheet1.RowCount = 0;
            sprHPInterest_Sheet1.RowCount = 1;
            sprInt80E_Sheet1.RowCount = 0;
            sprInt80E_Sheet1.RowCount = 1;
            sprInt80EE_Sheet1.RowCount = 0;
            sprInt80EE_Sheet1.RowCount = 1;
            sprInt80EEA_Sheet1.RowCount = 0;
            sprInt80EEA_Sheet1.RowCount = 1;
            sprInt80EEB_Sheet1.RowCount = 0;
            sprInt80EEB_Sheet1.RowCount = 1;
            spr80DHealthIns1a_Sheet1.RowCount = 0;
            spr80DHealthIns1a_Sheet1.RowCount = 1;
            spr80DHealthIns1b_Sheet1.RowCount = 0;
            spr80DHealthIns1b_Sheet1.RowCount = 1;
            spr80DHealthIns2b_Sheet1.RowCount = 0;
            spr80DHealthIns2b_Sheet1.RowCount = 1;
            spr80DHealthIns2a_Sheet1.RowCount = 0;
            spr80DHealthIns2a_Sheet1.RowCount = 1;
            // Clears column 1 of each filled HRA row while leaving column 0 as is; the counter is
            // a short local named I.
            for (short I = 0, loopTo = (short)(sprHRACalculation_Sheet1.NonEmptyRowCount - 1); I <= loopTo; I = (short)(I + 1))
                sprHRACalculation_Sheet1.Cells[I, 1].Text = "";
            

          
            // Each tab page is put into an object variable because TPITRMod1.ClearControlText
            // takes its argument by reference.
            foreach (System.Windows.Forms.TabPage ctl in ITRTab.TabPages)
            {
                object argctl = ctl;
                TPITRMod1.ClearControlText(ref argctl);
            }
        }
        /// <summary>
        /// Builds the whole return as an ITR1U_25MainJson object from the form, writes it as JSON
        /// to streRF and returns true only in save mode. Amounts go through Conversion.Val,
        /// Math.Round and a checked cast to long, so blank text becomes 0, a value beyond the long
        /// range throws OverflowException, and halves round to even (1234.5 gives 1234). Any
        /// exception is logged through ClsError, and the method then returns false.
        /// </summary>
        private bool GenerateJson(string streRF)
        {
            bool functionReturnValue = false;
            try
            {
                // Stored first, so CheckJsonFileForValidation's messages and validator call use
                // the same path.
                filePath = streRF;
                var ITR = new ITR1U_25MainJson();

                // Create ITR 1
                ITR.ITR = new ITR1U_25MainJson.ITRJson();

                // Creation Info
                ITR.ITR.ITR1 = new ITR1U_25MainJson.ITRJson.ITR1Json();
                ITR.ITR.ITR1.CreationInfo = new ITR1U_25MainJson.ITRJson.CreationinfoJson();
                // The version comes from Application.ProductVersion; the creator fields both use
                // TPITRMod1.strSWID.
                ITR.ITR.ITR1.CreationInfo.SWVersionNo = Application.ProductVersion.ToString();
                ITR.ITR.ITR1.CreationInfo.SWCreatedBy = TPITRMod1.strSWID;
                ITR.ITR.ITR1.CreationInfo.JSONCreatedBy = TPITRMod1.strSWID;
                // The creation date is today's date in yyyy-MM-dd form.
                ITR.ITR.ITR1.CreationInfo.JSONCreationDate = Strings.Format(DateAndTime.Now, "yyyy-MM-dd");
                // IntermediaryCity is set only when the trimmed text is non-empty; otherwise the
                // property keeps its default.
                if (Operators.CompareString(Strings.Trim(txtIntermediaryCity.Text), "", false) != 0)
                {
                    ITR.ITR.ITR1.CreationInfo.IntermediaryCity = Strings.Trim(txtIntermediaryCity.Text);
                }

                ITR.ITR.ITR1.CreationInfo.Digest = "-";

                // Form ITR1
                ITR.ITR.ITR1.Form_ITR1 = new ITR1U_25MainJson.ITRJson.Form_ITR1Json();
                ITR.ITR.ITR1.Form_ITR1.FormName = "ITR-1";
                ITR.ITR.ITR1.Form_ITR1.Description = "For Indls having Income from Salary, Pension, family pension and Interest";
                // AssessmentYear is the first four characters of strAY.
                ITR.ITR.ITR1.Form_ITR1.AssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);

                // PersonalInfo
                ITR.ITR.ITR1.PersonalInfo = new ITR1U_25MainJson.ITRJson.PersonalinfoJson();

                // AssessName
                ITR.ITR.ITR1.PersonalInfo.AssesseeName = new ITR1U_25MainJson.ITRJson.PersonalinfoJson.AssesseenameJson();
                // Name parts are trimmed; the PAN is copied as typed.
                ITR.ITR.ITR1.PersonalInfo.AssesseeName.FirstName = Strings.Trim(txtFirstName.Text);
                ITR.ITR.ITR1.PersonalInfo.AssesseeName.MiddleName = Strings.Trim(txtMiddleName.Text);
                ITR.ITR.ITR1.PersonalInfo.AssesseeName.SurNameOrOrgName = Strings.Trim(txtLastName.Text);
                ITR.ITR.ITR1.PersonalInfo.PAN = txtPAN.Text;

                // Add info
                ITR.ITR.ITR1.PersonalInfo.Address = new ITR1U_25MainJson.ITRJson.PersonalinfoJson.AddressJon();
                // ResidenceName is set only when non-empty; the other address lines are copied as
                // typed even when empty.
                ITR.ITR.ITR1.PersonalInfo.Address.ResidenceNo = txtAddress1.Text;
                if (Operators.CompareString(txtAddress2.Text, "", false) != 0)
                {
                    ITR.ITR.ITR1.PersonalInfo.Address.ResidenceName = txtAddress2.Text;
                }

                ITR.ITR.ITR1.PersonalInfo.Address.RoadOrStreet = txtAddress3.Text;
                ITR.ITR.ITR1.PersonalInfo.Address.LocalityOrArea = txtAddress4.Text;
                ITR.ITR.ITR1.PersonalInfo.Address.CityOrTownOrDistrict = txtCity.Text;
                // TPITRMod1.EncodeState turns the state name into the code written to the JSON;
                // the country code is fixed to 91.
                ITR.ITR.ITR1.PersonalInfo.Address.StateCode = TPITRMod1.EncodeState(cboState.Text);
                ITR.ITR.ITR1.PersonalInfo.Address.CountryCode = "91";
                // PinCode is set only when the text reads as a positive number.
                if (Conversion.Val(txtPIN.Text) > 0d)
                    ITR.ITR.ITR1.PersonalInfo.Address.PinCode = Conversions.ToInteger(txtPIN.Text);
                ITR.ITR.ITR1.PersonalInfo.Address.CountryCodeMobile = Conversions.ToInteger("91");
                // Val skips spaces, so a mobile number typed as 98 7654 3210 reads as 9876543210.
                ITR.ITR.ITR1.PersonalInfo.Address.MobileNo = checked((long)Math.Round(Conversion.Val(txtMobileNo1.Text)));
                ITR.ITR.ITR1.PersonalInfo.Address.EmailAddress = TPITRMod1.TrimSpaces(txtEmail.Text);
                if (Information.IsDate(mskDOB.Text))
                {
                    ITR.ITR.ITR1.PersonalInfo.DOB = Strings.Format(Conversions.ToDate(mskDOB.Text), "yyyy-MM-dd");
                }

                // A category shaped Name : CODE keeps the trimmed part after the colon, e.g.
                // Others : OTH gives OTH; an empty category gives NA, and text without a colon
                // leaves the field unset.
                if (cboEmployerCategory.Text.Contains(":"))
                {
                    string[] stremp;
                    stremp = cboEmployerCategory.Text.Split(':');
                    ITR.ITR.ITR1.PersonalInfo.EmployerCategory = Strings.Trim(stremp[1]);
                }
                else if (Operators.CompareString(cboEmployerCategory.Text, "", false) == 0)
                {
                    ITR.ITR.ITR1.PersonalInfo.EmployerCategory = "NA";
                }

                ITR.ITR.ITR1.PersonalInfo.AadhaarCardNo = TPITRMod1.TrimSpaces(txtAadharNo.Text);

                // Filing Status
                ITR.ITR.ITR1.FilingStatus = new ITR1U_25MainJson.ITRJson.FilingstatusJson();
                // The number before the first hyphen becomes ReturnFileSec, e.g. 21-139(8A) gives
                // 21; text without a number before the hyphen throws in ToInteger and is caught
                // below.
                if (Operators.CompareString(cboReturnCode.Text, "", false) != 0)
                {
                    string[] strTyp;
                    strTyp = Strings.Split(cboReturnCode.Text, "-");
                    ITR.ITR.ITR1.FilingStatus.ReturnFileSec = Conversions.ToInteger(strTyp[0]);
                }

                // Yes maps to Y and anything else, blank included, to N.
                ITR.ITR.ITR1.FilingStatus.OptOutNewTaxRegime = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboNewregmOUT.Text, "Yes", false) == 0, "Y", "N"));
                ITR.ITR.ITR1.FilingStatus.SeventhProvisio139 = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0, "Y", "N"));
                // The seventh-proviso details are written only when that answer is Yes; the travel
                // and electricity amounts go out only with their own Yes flags.
                if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
                {
                    if (Operators.CompareString(cboTravelExpenses.Text, "Yes", false) == 0)
                    {
                        ITR.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "Y";
                        ITR.ITR.ITR1.FilingStatus.AmtSeventhProvisio139ii = checked((long)Math.Round(Conversion.Val(txtTravelExpenses.Text)));
                    }
                    else
                    {
                        ITR.ITR.ITR1.FilingStatus.IncrExpAggAmt2LkTrvFrgnCntryFlg = "N";
                    }

                    if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0)
                    {
                        ITR.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "Y";
                        ITR.ITR.ITR1.FilingStatus.AmtSeventhProvisio139iii = checked((long)Math.Round(Conversion.Val(txtElectric.Text)));
                    }
                    else
                    {
                        ITR.ITR.ITR1.FilingStatus.IncrExpAggAmt1LkElctrctyPrYrFlg = "N";
                    }

                    if (Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
                    {
                        ITR.ITR.ITR1.FilingStatus.clauseiv7provisio139i = "Y";
                    }
                    else
                    {
                        ITR.ITR.ITR1.FilingStatus.clauseiv7provisio139i = "N";
                    }

                    // Clause (iv) details come from the filled rows of their sheet: column 0
                    // nature, column 1 amount.
                    if (sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls = new List<ITR1U_25MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson>();
                        var loopTo = checked(sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo; i++)
                        {
                            var Employer = new ITR1U_25MainJson.ITRJson.FilingstatusJson.clauseiv7provisio139iDtlsJson();
                            Employer.clauseiv7provisio139iNature = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Value));
                            Employer.clauseiv7provisio139iAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Value))));
                            ITR.ITR.ITR1.FilingStatus.clauseiv7provisio139iDtls.Add(Employer);
                        }
                    }
                }

                // Receipt and notice numbers are copied as typed, even when empty.
                ITR.ITR.ITR1.FilingStatus.ReceiptNo = txtAcknowNo.Text;
                ITR.ITR.ITR1.FilingStatus.NoticeNo = txtNoticeNumber.Text;
                // Each date goes out in yyyy-MM-dd form only when it parses; otherwise the field
                // stays unset.
                if (Information.IsDate(txtRetDate.Text))
                {
                    ITR.ITR.ITR1.FilingStatus.OrigRetFiledDate = Strings.Format(Conversions.ToDate(txtRetDate.Text), "yyyy-MM-dd");
                }

                if (Information.IsDate(mskNoticeDate.Text))
                {
                    ITR.ITR.ITR1.FilingStatus.NoticeDateUnderSec = Strings.Format(Conversions.ToDate(mskNoticeDate.Text), "yyyy-MM-dd");
                }

                if (Information.IsDate(cboITRDueDate.Text))
                {
                    ITR.ITR.ITR1.FilingStatus.ItrFilingDueDate = Strings.Format(Conversions.ToDate(cboITRDueDate.Text), "yyyy-MM-dd");
                }

                // Income and deduction
                ITR.ITR.ITR1.ITR1_IncomeDeductions = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson();
                // Gross salary rounds the sum once, so 500000.4 plus 0.4 gives 500001 while the
                // parts below round on their own to 500000 and 0.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.GrossSalary = checked((long)Math.Round(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.Salary = checked((long)Math.Round(Conversion.Val(txtSal.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.PerquisitesValue = checked((long)Math.Round(Conversion.Val(txtSalPer.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.ProfitsInSalary = checked((long)Math.Round(Conversion.Val(txtSalLieu.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89A = checked((long)Math.Round(Conversion.Val(txtSalNotified89A.Text)));
                // The 89A country list is built only for a positive notified income; each filled
                // row gives a country code from column 0 and an amount from column 1.
                if (Conversion.Val(txtSalNotified89A.Text) > 0d)
                {
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType = new List<ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.IncomeNotified89ATypeJson>();
                    var loopTo1 = checked(sprSal89A_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo1; i++)
                    {
                        var Notified89a = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.IncomeNotified89ATypeJson();
                        Notified89a.NOT89ACountrycode = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprSal89A_Sheet1.Cells[i, 0].Value));
                        Notified89a.NOT89AAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal89A_Sheet1.Cells[i, 1].Value))));
                        ITR.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotified89AType.Add(Notified89a);
                    }
                }

                ITR.ITR.ITR1.ITR1_IncomeDeductions.IncomeNotifiedOther89A = checked((long)Math.Round(Conversion.Val(txtSalOthNotified89A.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10 = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon();
                ITR.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.TotalAllwncExemptUs10 = checked((long)Math.Round(Conversion.Val(txtSalAllow.Text)));
                // An allowance whose text starts with Sec is exported by its cell value; any other
                // row goes out as OTH with the description from column 1.
                if (sprSalAllowance_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls = new List<ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType>();
                    var loopTo2 = checked(sprSalAllowance_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo2; i++)
                    {
                        ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType IncSal = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Allwncexemptus10JSon.AllwncExemptUs10DtlsType();
                        if (sprSalAllowance_Sheet1.Cells[i, 0].Text.StartsWith("Sec"))
                        {
                            IncSal.SalNatureDesc = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprSalAllowance_Sheet1.Cells[i, 0].Value));
                        }
                        else
                        {
                            IncSal.SalNatureDesc = "OTH";
                            IncSal.SalOthNatOfInc = sprSalAllowance_Sheet1.Cells[i, 1].Text;
                        }

                        IncSal.SalOthAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalAllowance_Sheet1.Cells[i, 2].Value))));
                        ITR.ITR.ITR1.ITR1_IncomeDeductions.AllwncExemptUs10.AllwncExemptUs10Dtls.Add(IncSal);
                    }
                }

                ITR.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89A = checked((long)Math.Round(Conversion.Val(txtIncreliefus89A.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.NetSalary = checked((long)Math.Round(Conversion.Val(txtSalNet.Text)));
                // DeductionUs16 is the sum of the three section 16 boxes, rounded once.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16 = checked((long)Math.Round(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs16ia = checked((long)Math.Round(Conversion.Val(txtSal16iaDed.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.EntertainmentAlw16ii = checked((long)Math.Round(Conversion.Val(txtSal16iiDed.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.ProfessionalTaxUs16iii = checked((long)Math.Round(Conversion.Val(txtSal16iiiDed.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.IncomeFromSal = checked((long)Math.Round(Conversion.Val(txtSalIncome.Text)));
                // TypeOfHP is the first letter of the combo text, e.g. Let Out gives L; an empty
                // combo gives an empty string, which also keeps Substring from failing.
                if (Operators.CompareString(cboHPType.Text, "", false) == 0)
                {
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP = "";
                }
                else
                {
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.TypeOfHP = cboHPType.Text.Substring(0, 1);
                }

                ITR.ITR.ITR1.ITR1_IncomeDeductions.GrossRentReceived = checked((long)Math.Round(Conversion.Val(txtHPRent.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.TaxPaidlocalAuth = checked((long)Math.Round(Conversion.Val(txtHPMuncipal.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.AnnualValue = checked((long)Math.Round(Conversion.Val(txtHPAnnu.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.StandardDeduction = checked((long)Math.Round(Conversion.Val(txtHP30.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.InterestPayable = checked((long)Math.Round(Conversion.Val(txtHpInterest.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.ArrearsUnrealizedRentRcvd = checked((long)Math.Round(Conversion.Val(txtHPUnrealiseRent.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.TotalIncomeOfHP = checked((long)Math.Round(Conversion.Val(txtHouseIncome.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.IncomeOthSrc = checked((long)Math.Round(Conversion.Val(txtOtherIncome.Text)));
                // Other-source rows go out in three shapes: NOT89A with its country and amount,
                // any other code except OTH by value, and OTH with a free description from column
                // 1.
                if (sprOS_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.OthersInc = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson();
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc = new List<ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson>();
                    var loopTo3 = checked(sprOS_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo3; i++)
                    {
                        var othsrc = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson();
                        if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                        {
                            othsrc.OthSrcNatureDesc = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 0].Value));
                            othsrc.NOT89A = new List<ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AJson>();
                            var Notified89a = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AJson();
                            if (sprOS_Sheet1.Cells[i, 1].Text.Contains("-"))
                            {
                                // The country code is the trimmed text before the first hyphen of
                                // column 1.
                                Notified89a.NOT89ACountrycode = Strings.Trim(sprOS_Sheet1.Cells[i, 1].Text.Split('-')[0]);
                            }
                            else
                            {
                                Notified89a.NOT89ACountrycode = sprOS_Sheet1.Cells[i, 1].Text;
                            }

                            Notified89a.NOT89AAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value))));
                            othsrc.NOT89A.Add(Notified89a);
                        }
                        else if (Operators.ConditionalCompareObjectNotEqual(sprOS_Sheet1.Cells[i, 0].Value, "OTH", false))
                        {
                            othsrc.OthSrcNatureDesc = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 0].Value));
                        }
                        else
                        {
                            othsrc.OthSrcNatureDesc = "OTH";
                            othsrc.OthSrcOthNatOfInc = sprOS_Sheet1.Cells[i, 1].Text;
                        }

                        // The row is added to the list before any breakup is attached; the list
                        // holds the same object, so a breakup set afterwards still appears in the
                        // output.
                        othsrc.OthSrcOthAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value))));
                        ITR.ITR.ITR1.ITR1_IncomeDeductions.OthersInc.OthersIncDtlsOthSrc.Add(othsrc);
                        if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "DIV", false))
                        {
                            othsrc.DividendInc = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.DividendIncJson();
                            othsrc.DividendInc.DateRange = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.DividendIncJson.DaterangeJSon();
                            // Row 0 columns 1 to 5 of the accrual sheet map to the five date
                            // ranges of the dividend breakup.
                            othsrc.DividendInc.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 1].Value))));
                            othsrc.DividendInc.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 2].Value))));
                            othsrc.DividendInc.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 3].Value))));
                            othsrc.DividendInc.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 4].Value))));
                            othsrc.DividendInc.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 5].Value))));
                        }

                        if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                        {
                            othsrc.NOT89AInc = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AIncJson();
                            othsrc.NOT89AInc.DateRange = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.OthersincJson.OthersIncDtlsOthSrcJson.NOT89AIncJson.DaterangeJSon();
                            // Row 1 columns 1 to 5 map to the same five ranges for NOT89A income.
                            othsrc.NOT89AInc.DateRange.Upto15Of6 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 1].Value))));
                            othsrc.NOT89AInc.DateRange.Upto15Of9 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 2].Value))));
                            othsrc.NOT89AInc.DateRange.Up16Of9To15Of12 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 3].Value))));
                            othsrc.NOT89AInc.DateRange.Up16Of12To15Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 4].Value))));
                            othsrc.NOT89AInc.DateRange.Up16Of3To31Of3 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 5].Value))));
                        }
                    }
                }

                ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductionUs57iia = checked((long)Math.Round(Conversion.Val(txtDed57iia.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.Increliefus89AOS = checked((long)Math.Round(Conversion.Val(txtIncreliefus89AOS.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncome = checked((long)Math.Round(Conversion.Val(txtGrossTotalIncome.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.GrossTotIncomeIncLTCG112A = checked((long)Math.Round(Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text)));

                // Deductions
                ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.UsrdeductundchapviaJson();
                // First pass over the deductions: column 1, the claimed amounts, fills
                // UsrDeductUndChapVIA. A section appearing on two rows keeps the later row's
                // value, and PRANNum takes the column 3 text of whichever of 80CCC,
                // 80CCDEmployeeOrSE or 80CCD1B comes last.
                var loopTo4 = checked(sprDeduction_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo4; i++)
                {
                    if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "", false) != 0)
                    {
                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80C", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80C = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCC", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCC = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCDEmployeeOrSE", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCD1B", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCD1B = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.PRANNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCDEmployer", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80CCDEmployer = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80D", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80D = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80DD", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DD = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80DDB", false) == 0)
                        {
                            // For 80DDB, the user type is derived from column 3 through
                            // TPITRMod1.get80DDBUserTypeInt and the disease name is read from
                            // column 4.
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDBUsrType = TPITRMod1.get80DDBUserTypeInt(Strings.Trim(sprDeduction_Sheet1.Cells[i, 3].Text));
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80DDB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.NameOfSpecDisease80DDB = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 4].Value));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80E", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80E = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EE", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EE = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EEA", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EEB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EEB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80EEB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80G", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80G = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GG", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GG = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                            // The Form 10BA acknowledgement for 80GG comes from column 3.
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Form10BAAckNum = sprDeduction_Sheet1.Cells[i, 3].Text;
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GGA", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GGC", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GGC", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80GGC = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80U", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80U = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80TTA", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80TTB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.Section80TTB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCH", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.AnyOthSec80CCH = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value))));
                        }
                    }
                }

                // Claimed total from txtDeduction; the allowed total below comes from
                // txtTotalDeduction.
                ITR.ITR.ITR1.ITR1_IncomeDeductions.UsrDeductUndChapVIA.TotalChapVIADeductions = checked((long)Math.Round(Conversion.Val(txtDeduction.Text)));

                // Deduction
                ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.DeductundchapviaJson();
                // Second pass: column 2, the allowed amounts, fills DeductUndChapVIA with the same
                // section matching.
                var loopTo5 = checked(sprDeduction_Sheet1.NonEmptyRowCount - 1);
                for (i = 0; i <= loopTo5; i++)
                {
                    if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "", false) != 0)
                    {
                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80C", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80C = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCC", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCC = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCDEmployeeOrSE", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployeeOrSE = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCD1B", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCD1B = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCDEmployer", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80CCDEmployer = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80D", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80D = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80DD", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DD = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80DDB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80DDB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80E", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80E = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EE", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EE = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EEA", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EEB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80EEB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80EEB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80G", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80G = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GG", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GG = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GGA", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GGC", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGC = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80GGC", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80GGC = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80U", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80U = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80TTA", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80TTB", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.Section80TTB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }

                        if (Operators.CompareString(sprDeduction_Sheet1.Cells[i, 0].Text, "80CCH", false) == 0)
                        {
                            ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.AnyOthSec80CCH = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value))));
                        }
                    }
                }

                ITR.ITR.ITR1.ITR1_IncomeDeductions.DeductUndChapVIA.TotalChapVIADeductions = checked((long)Math.Round(Conversion.Val(txtTotalDeduction.Text)));
                ITR.ITR.ITR1.ITR1_IncomeDeductions.TotalIncome = checked((long)Math.Round(Conversion.Val(txtTotalIncome.Text)));
                // Exempt rows whose text starts with Sec, or equals Agriculture Income exactly, go
                // out by value; any other row becomes OTH with the description from column 1.
                if (sprExemptIncome_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10 = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json();
                    ITR.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls = new List<ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json.ExemptIncAgriOthUs10DtlsJson>();
                    var loopTo6 = checked(sprExemptIncome_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo6; i++)
                    {
                        var agr = new ITR1U_25MainJson.ITRJson.ITR1_IncomedeductionsJson.Exemptincagriothus10Json.ExemptIncAgriOthUs10DtlsJson();
                        if (sprExemptIncome_Sheet1.Cells[i, 0].Text.StartsWith("Sec") | Operators.CompareString(sprExemptIncome_Sheet1.Cells[i, 0].Text, "Agriculture Income", false) == 0)
                        {
                            agr.NatureDesc = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[i, 0].Value));
                        }
                        else
                        {
                            agr.NatureDesc = "OTH";
                            agr.OthNatOfInc = sprExemptIncome_Sheet1.Cells[i, 1].Text;
                        }

                        agr.OthAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[i, 2].Value))));
                        ITR.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Dtls.Add(agr);
                    }

                    ITR.ITR.ITR1.ITR1_IncomeDeductions.ExemptIncAgriOthUs10.ExemptIncAgriOthUs10Total = checked((long)Math.Round(Conversion.Val(txtExemptOth.Text)));
                }

                // 112A
                if (Conversion.Val(txtCGSale.Text) > 0d | Conversion.Val(txtCGCost.Text) > 0d)
                {
                    // The 112A block is written only when sale or cost is positive.
                    ITR.ITR.ITR1.LTCG112A = new ITR1U_25MainJson.ITRJson.LTCG112AJSon();
                    ITR.ITR.ITR1.LTCG112A.TotSaleCnsdrn = checked((long)Math.Round(Conversion.Val(txtCGSale.Text)));
                    ITR.ITR.ITR1.LTCG112A.TotCstAcqisn = checked((long)Math.Round(Conversion.Val(txtCGCost.Text)));
                    ITR.ITR.ITR1.LTCG112A.LongCap112A = checked((long)Math.Round(Conversion.Val(txtLTCG112A.Text)));
                }

                // Tax computation
                ITR.ITR.ITR1.ITR1_TaxComputation = new ITR1U_25MainJson.ITRJson.ITR1_TaxcomputationJSon();
                // Tax-computation and interest fields are plain rounded copies of their boxes.
                ITR.ITR.ITR1.ITR1_TaxComputation.TotalTaxPayable = checked((long)Math.Round(Conversion.Val(txtTaxPayableIncome.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.Rebate87A = checked((long)Math.Round(Conversion.Val(txt87A.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.TaxPayableOnRebate = checked((long)Math.Round(Conversion.Val(txtTaxPayableAfterRebate.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.EducationCess = checked((long)Math.Round(Conversion.Val(txtEducationCess.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.GrossTaxLiability = checked((long)Math.Round(Conversion.Val(txtTaxPlusSCEduCess.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.Section89 = checked((long)Math.Round(Conversion.Val(txtRelief89.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.NetTaxLiability = checked((long)Math.Round(Conversion.Val(txtBalanceTaxPayable.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.TotalIntrstPay = checked((long)Math.Round(Conversion.Val(txtTotIntrstPayable.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.IntrstPay = new ITR1U_25MainJson.ITRJson.ITR1_TaxcomputationJSon.IntrstpayJson();
                ITR.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234A = checked((long)Math.Round(Conversion.Val(txtInterest234A.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234B = checked((long)Math.Round(Conversion.Val(txtInterest234B.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.IntrstPay.IntrstPayUs234C = checked((long)Math.Round(Conversion.Val(txtInterest234C.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.IntrstPay.LateFilingFee234F = checked((long)Math.Round(Conversion.Val(txtInterest234F.Text)));
                ITR.ITR.ITR1.ITR1_TaxComputation.TotTaxPlusIntrstPay = checked((long)Math.Round(Conversion.Val(txtTotTxplsIntrst.Text)));

                // Tax paid
                ITR.ITR.ITR1.TaxPaid = new ITR1U_25MainJson.ITRJson.TaxpaidJSon();
                // Taxes paid and balance payable are copied from their boxes.
                ITR.ITR.ITR1.TaxPaid.TaxesPaid = new ITR1U_25MainJson.ITRJson.TaxpaidJSon.TaxespaidJson();
                ITR.ITR.ITR1.TaxPaid.TaxesPaid.AdvanceTax = checked((long)Math.Round(Conversion.Val(txtAdvTaxPaid.Text)));
                ITR.ITR.ITR1.TaxPaid.TaxesPaid.TDS = checked((long)Math.Round(Conversion.Val(txtTDSPaid.Text)));
                ITR.ITR.ITR1.TaxPaid.TaxesPaid.TCS = checked((long)Math.Round(Conversion.Val(txtTCSPaid.Text)));
                ITR.ITR.ITR1.TaxPaid.TaxesPaid.SelfAssessmentTax = checked((long)Math.Round(Conversion.Val(txtSATaxPaid.Text)));
                ITR.ITR.ITR1.TaxPaid.TaxesPaid.TotalTaxesPaid = checked((long)Math.Round(Conversion.Val(txtTotalTaxPaid.Text)));
                ITR.ITR.ITR1.TaxPaid.BalTaxPayable = checked((long)Math.Round(Conversion.Val(txtTaxPayable.Text)));

                // Refund
                ITR.ITR.ITR1.Refund = new ITR1U_25MainJson.ITRJson.RefundJSon();
                // The refund figure is copied; the bank list below is always created, even when
                // the bank sheet is empty.
                ITR.ITR.ITR1.Refund.RefundDue = checked((long)Math.Round(Conversion.Val(txtRefund.Text)));
                // Bank account
                ITR.ITR.ITR1.Refund.BankAccountDtls = new ITR1U_25MainJson.ITRJson.RefundJSon.BankaccountdtlsJson();
                // The bank loop uses short counters; column 4 Yes becomes the string true,
                // anything else false.
                ITR.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails = new List<ITR1U_25MainJson.ITRJson.RefundJSon.BankaccountdtlsJson.BankDetailTypeJson>();
                short lastBankRow, loopTo7;
                var loopTo7__1 = checked(lastBankRow = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1));
                for (loopTo7 = 0; loopTo7 <= loopTo7__1; loopTo7 = checked((short)unchecked(loopTo7 + 1)))
                {
                    var BankD = new ITR1U_25MainJson.ITRJson.RefundJSon.BankaccountdtlsJson.BankDetailTypeJson();
                    BankD.IFSCCode = Strings.UCase(sprSchBA_Sheet1.Cells[(int)loopTo7, 0].Text);
                    BankD.BankName = sprSchBA_Sheet1.Cells[(int)loopTo7, 1].Text;
                    BankD.BankAccountNo = sprSchBA_Sheet1.Cells[(int)loopTo7, 2].Text;
                    BankD.AccountType = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprSchBA_Sheet1.Cells[(int)loopTo7, 3].Value));
                    BankD.UseForRefund = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprSchBA_Sheet1.Cells[(int)loopTo7, 4].Text, "Yes", false) == 0, "true", "false"));
                    ITR.ITR.ITR1.Refund.BankAccountDtls.AddtnlBankDetails.Add(BankD);
                }

                // Schedule 80G
                if (Conversion.Val(txtTotalDonat80G.Text) > 0d | Conversion.Val(txtTotEligibleDonat80G.Text) > 0d)
                {
                    // Schedule 80G is written when the total or eligible donation is positive.
                    // Each category appears only when its sheet has rows, with columns 0 name, 1
                    // address, 2 city, 3 state, 4 PIN, 5 PAN, 6 ARN, 7 cash, 8 other mode, 9 total
                    // and 10 eligible.
                    ITR.ITR.ITR1.Schedule80G = new ITR1U_25MainJson.ITRJson.Schedule80gJSon();
                    if (spr80GA_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR.ITR.ITR1.Schedule80G.Don100Percent = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.Don100percentJson();
                        ITR.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan = new List<ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
                        var loopTo8 = checked(spr80GA_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo8; i++)
                        {
                            var Don100 = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
                            Don100.DoneeWithPanName = spr80GA_Sheet1.Cells[i, 0].Text;
                            Don100.DoneePAN = spr80GA_Sheet1.Cells[i, 5].Text;
                            Don100.ArnNbr = spr80GA_Sheet1.Cells[i, 6].Text;
                            Don100.AddressDetail = new ITR1U_25MainJson.ITRJson.AddressdetailJson();
                            Don100.AddressDetail.AddrDetail = spr80GA_Sheet1.Cells[i, 1].Text;
                            Don100.AddressDetail.CityOrTownOrDistrict = spr80GA_Sheet1.Cells[i, 2].Text;
                            Don100.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[i, 3].Text);
                            Don100.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 4].Value))));
                            Don100.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 7].Value))));
                            Don100.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 8].Value))));
                            Don100.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 9].Value))));
                            Don100.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 10].Value))));
                            ITR.ITR.ITR1.Schedule80G.Don100Percent.DoneeWithPan.Add(Don100);
                        }

                        ITR.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentCash = checked((long)Math.Round(Conversion.Val(txtCashDonationA.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don100Percent.TotDon100PercentOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationA.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don100Percent.TotDon100Percent = checked((long)Math.Round(Conversion.Val(txtAmtDonationA.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don100Percent.TotEligibleDon100Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text)));
                    }

                    if (spr80GB_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.Don50percentnoapprreqdJson();
                        ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new List<ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
                        var loopTo9 = checked(spr80GB_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo9; i++)
                        {
                            var Don50 = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
                            Don50.DoneeWithPanName = spr80GB_Sheet1.Cells[i, 0].Text;
                            Don50.DoneePAN = spr80GB_Sheet1.Cells[i, 5].Text;
                            Don50.ArnNbr = spr80GB_Sheet1.Cells[i, 6].Text;
                            Don50.AddressDetail = new ITR1U_25MainJson.ITRJson.AddressdetailJson();
                            Don50.AddressDetail.AddrDetail = spr80GB_Sheet1.Cells[i, 1].Text;
                            Don50.AddressDetail.CityOrTownOrDistrict = spr80GB_Sheet1.Cells[i, 2].Text;
                            Don50.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[i, 3].Text);
                            Don50.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 4].Value))));
                            Don50.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 7].Value))));
                            Don50.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 8].Value))));
                            Don50.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 9].Value))));
                            Don50.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 10].Value))));
                            ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(Don50);
                        }

                        ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationB.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationB.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationB.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text)));
                    }

                    if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.Don100percentapprreqdJson();
                        ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new List<ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
                        if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                        {
                            var loopTo10 = checked(spr80GC_Sheet1.NonEmptyRowCount - 1);
                            for (i = 0; i <= loopTo10; i++)
                            {
                                var Don100 = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
                                Don100.DoneeWithPanName = spr80GC_Sheet1.Cells[i, 0].Text;
                                Don100.DoneePAN = spr80GC_Sheet1.Cells[i, 5].Text;
                                Don100.ArnNbr = spr80GC_Sheet1.Cells[i, 6].Text;
                                Don100.AddressDetail = new ITR1U_25MainJson.ITRJson.AddressdetailJson();
                                Don100.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[i, 1].Text;
                                Don100.AddressDetail.CityOrTownOrDistrict = spr80GC_Sheet1.Cells[i, 2].Text;
                                Don100.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[i, 3].Text);
                                Don100.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 4].Value))));
                                Don100.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 7].Value))));
                                Don100.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 8].Value))));
                                Don100.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 9].Value))));
                                Don100.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 10].Value))));
                                ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(Don100);
                            }
                        }

                        ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationC.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationC.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationC.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text)));
                    }

                    if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.Don50percentapprreqdJson();
                        ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new List<ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson>();
                        if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                        {
                            var loopTo11 = checked(spr80GD_Sheet1.NonEmptyRowCount - 1);
                            for (i = 0; i <= loopTo11; i++)
                            {
                                var Don50 = new ITR1U_25MainJson.ITRJson.Schedule80gJSon.DoneewithpanJson();
                                Don50.DoneeWithPanName = spr80GD_Sheet1.Cells[i, 0].Text;
                                Don50.DoneePAN = spr80GD_Sheet1.Cells[i, 5].Text;
                                Don50.ArnNbr = spr80GD_Sheet1.Cells[i, 6].Text;
                                Don50.AddressDetail = new ITR1U_25MainJson.ITRJson.AddressdetailJson();
                                Don50.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[i, 1].Text;
                                Don50.AddressDetail.CityOrTownOrDistrict = spr80GD_Sheet1.Cells[i, 2].Text;
                                Don50.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[i, 3].Text);
                                Don50.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 4].Value))));
                                Don50.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 7].Value))));
                                Don50.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 8].Value))));
                                Don50.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 9].Value))));
                                Don50.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 10].Value))));
                                ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(Don50);
                            }
                        }

                        ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationd.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationD.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationD.Text)));
                        ITR.ITR.ITR1.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text)));
                    }

                    ITR.ITR.ITR1.Schedule80G.TotalDonationsUs80GCash = checked((long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text)));
                    ITR.ITR.ITR1.Schedule80G.TotalDonationsUs80GOtherMode = checked((long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text)));
                    ITR.ITR.ITR1.Schedule80G.TotalDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalDonat80G.Text)));
                    ITR.ITR.ITR1.Schedule80G.TotalEligibleDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotEligibleDonat80G.Text)));
                }

                // 80GGA
                ITR.ITR.ITR1.Schedule80GGA = new ITR1U_25MainJson.ITRJson.Schedule80ggaJSon();
                // The 80GGA object and its four totals are always written; the detail list only
                // when rows exist.
                if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<ITR1U_25MainJson.ITRJson.Schedule80ggaJSon.DonationDtlsSciRsrchRuralDevJson>();
                    var loopTo12 = checked(spr80GGA_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo12; i++)
                    {
                        var Deta80gga = new ITR1U_25MainJson.ITRJson.Schedule80ggaJSon.DonationDtlsSciRsrchRuralDevJson();
                        Deta80gga.RelevantClauseUndrDedClaimed = Conversions.ToString(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 0].Value));
                        Deta80gga.NameOfDonee = spr80GGA_Sheet1.Cells[i, 1].Text;
                        Deta80gga.AddressDetail = new ITR1U_25MainJson.ITRJson.AddressdetailJson();
                        Deta80gga.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[i, 2].Text;
                        Deta80gga.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[i, 3].Text;
                        Deta80gga.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[i, 4].Text);
                        // PinCode is set only when the trimmed PIN text is non-empty.
                        if (Operators.CompareString(Strings.Trim(spr80GGA_Sheet1.Cells[i, 5].Text), "", false) != 0)
                            Deta80gga.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[i, 5].Text)));
                        Deta80gga.DoneePAN = spr80GGA_Sheet1.Cells[i, 6].Text;
                        Deta80gga.DonationAmtCash = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 7].Value))));
                        // The cash donation date comes from column 11 and is written only when it
                        // parses.
                        if (Information.IsDate(spr80GGA_Sheet1.Cells[i, 11].Text))
                        {
                            Deta80gga.DonationAmtCashDate = Strings.Format(Conversions.ToDate(spr80GGA_Sheet1.Cells[i, 11].Text), "yyyy-MM-dd");
                        }

                        Deta80gga.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 8].Value))));
                        Deta80gga.DonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 9].Value))));
                        Deta80gga.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 10].Value))));
                        ITR.ITR.ITR1.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(Deta80gga);
                    }
                }

                ITR.ITR.ITR1.Schedule80GGA.TotalDonationAmtCash80GGA = checked((long)Math.Round(Conversion.Val(txt80GGACash.Text)));
                ITR.ITR.ITR1.Schedule80GGA.TotalDonationAmtOtherMode80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAOthMode.Text)));
                ITR.ITR.ITR1.Schedule80GGA.TotalDonationsUs80GGA = checked((long)Math.Round(Conversion.Val(txt80GGADonation.Text)));
                ITR.ITR.ITR1.Schedule80GGA.TotalEligibleDonationAmt80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text)));

                // Schedule 80D
                ITR.ITR.ITR1.Schedule80D = new ITR1U_25MainJson.ITRJson.Schedule80dJSon();
                // Senior-citizen flags: Yes maps to Y, No to N, and anything else to S for self or
                // P for parents.
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sec80dselffamsrctznhealthJSon();
                if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
                }
                else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
                }
                else
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
                }

                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = checked((long)Math.Round(Conversion.Val(txtSelfAndFamily.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = checked((long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = checked((long)Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text)));
                if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
                }
                else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
                }
                else
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
                }

                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = checked((long)Math.Round(Conversion.Val(txtParents.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = checked((long)Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text)));
                ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = checked((long)Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text)));
                // Insurer lists are built only for positive premiums: sheet 1a for self and
                // family, 1b for self and family seniors, 2a for parents, 2b for senior parents.
                if (Conversion.Val(txtHealthInsPremSlfFam.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sec80DSelfFamHIDtlsJson();
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                    short loopTo13, loopTo14;
                    var loopTo14__1 = checked(loopTo13 = (short)(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1));
                    for (loopTo14 = 0; loopTo14 <= loopTo14__1; loopTo14 = checked((short)unchecked(loopTo14 + 1)))
                    {
                        var HealthIns = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                        HealthIns.InsurerName = spr80DHealthIns1a_Sheet1.Cells[(int)loopTo14, 0].Text;
                        HealthIns.PolicyNo = spr80DHealthIns1a_Sheet1.Cells[(int)loopTo14, 1].Text;
                        HealthIns.HealthInsAmt = checked((long)Math.Round(Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[(int)loopTo14, 2].Text)));
                        ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.Add(HealthIns);
                    }

                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments = checked((long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text)));
                }

                if (Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sec80DSelfFamSrCtznHIDtlsJson();
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                    short loopTo15, loopTo16;
                    var loopTo16__1 = checked(loopTo15 = (short)(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1));
                    for (loopTo16 = 0; loopTo16 <= loopTo16__1; loopTo16 = checked((short)unchecked(loopTo16 + 1)))
                    {
                        var HealthIns = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                        HealthIns.InsurerName = spr80DHealthIns1b_Sheet1.Cells[(int)loopTo16, 0].Text;
                        HealthIns.PolicyNo = spr80DHealthIns1b_Sheet1.Cells[(int)loopTo16, 1].Text;
                        HealthIns.HealthInsAmt = checked((long)Math.Round(Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[(int)loopTo16, 2].Text)));
                        ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Add(HealthIns);
                    }

                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments = checked((long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text)));
                }

                if (Conversion.Val(txtHlthInsPremParents.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sec80DParentsHIDtlsJson();
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                    short loopTo17, loopTo18;
                    var loopTo18__1 = checked(loopTo17 = (short)(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1));
                    for (loopTo18 = 0; loopTo18 <= loopTo18__1; loopTo18 = checked((short)unchecked(loopTo18 + 1)))
                    {
                        var HealthIns = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                        HealthIns.InsurerName = spr80DHealthIns2a_Sheet1.Cells[(int)loopTo18, 0].Text;
                        HealthIns.PolicyNo = spr80DHealthIns2a_Sheet1.Cells[(int)loopTo18, 1].Text;
                        HealthIns.HealthInsAmt = checked((long)Math.Round(Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[(int)loopTo18, 2].Text)));
                        ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.Add(HealthIns);
                    }

                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text)));
                }

                if (Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sec80DParentsSrCtznHIDtlsJson();
                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson>();
                    short loopTo19, loopTo20;
                    var loopTo20__1 = checked(loopTo19 = (short)(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1));
                    for (loopTo20 = 0; loopTo20 <= loopTo20__1; loopTo20 = checked((short)unchecked(loopTo20 + 1)))
                    {
                        var HealthIns = new ITR1U_25MainJson.ITRJson.Schedule80dJSon.Sch80DInsDtlsJson();
                        HealthIns.InsurerName = spr80DHealthIns2b_Sheet1.Cells[(int)loopTo20, 0].Text;
                        HealthIns.PolicyNo = spr80DHealthIns2b_Sheet1.Cells[(int)loopTo20, 1].Text;
                        HealthIns.HealthInsAmt = checked((long)Math.Round(Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[(int)loopTo20, 2].Text)));
                        ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Add(HealthIns);
                    }

                    ITR.ITR.ITR1.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text)));
                }

                // Schedule 80 DD
                if (spr80DD_Sheet1.NonEmptyRowCount > 0)
                {
                    // Schedule80DD holds one set of fields, so with several rows each pass
                    // replaces the previous values and the last row's values are written.
                    ITR.ITR.ITR1.Schedule80DD = new ITR1U_25MainJson.ITRJson.Schedule80DDJSon();
                    var loopTo21 = checked(spr80DD_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo21; i++)
                    {
                        ITR.ITR.ITR1.Schedule80DD.NatureOfDisability = Conversions.ToString(RuntimeHelpers.GetObjectValue(spr80DD_Sheet1.Cells[i, 0].Value));
                        ITR.ITR.ITR1.Schedule80DD.DeductionAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80DD_Sheet1.Cells[i, 1].Value))));
                        ITR.ITR.ITR1.Schedule80DD.DependentType = Conversions.ToString(RuntimeHelpers.GetObjectValue(spr80DD_Sheet1.Cells[i, 2].Value));
                        ITR.ITR.ITR1.Schedule80DD.DependentPan = spr80DD_Sheet1.Cells[i, 3].Text;
                        ITR.ITR.ITR1.Schedule80DD.DependentAadhaar = spr80DD_Sheet1.Cells[i, 4].Text;
                        ITR.ITR.ITR1.Schedule80DD.TypeOfDisability = Conversions.ToString(RuntimeHelpers.GetObjectValue(spr80DD_Sheet1.Cells[i, 5].Value));
                        ITR.ITR.ITR1.Schedule80DD.Form10IAAckNum = spr80DD_Sheet1.Cells[i, 6].Text;
                        ITR.ITR.ITR1.Schedule80DD.UDIDNum = spr80DD_Sheet1.Cells[i, 7].Text;
                    }
                }

                // Schedule 80 U
                if (spr80U_Sheet1.NonEmptyRowCount > 0)
                {
                    // Schedule80U is filled the same way, so the last filled row's values are
                    // written.
                    ITR.ITR.ITR1.Schedule80U = new ITR1U_25MainJson.ITRJson.Schedule80UJSon();
                    var loopTo22 = checked(spr80U_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo22; i++)
                    {
                        ITR.ITR.ITR1.Schedule80U.NatureOfDisability = Conversions.ToString(RuntimeHelpers.GetObjectValue(spr80U_Sheet1.Cells[i, 0].Value));
                        ITR.ITR.ITR1.Schedule80U.DeductionAmount = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80U_Sheet1.Cells[i, 1].Value))));
                        ITR.ITR.ITR1.Schedule80U.TypeOfDisability = Conversions.ToString(RuntimeHelpers.GetObjectValue(spr80U_Sheet1.Cells[i, 2].Value));
                        ITR.ITR.ITR1.Schedule80U.Form10IAAckNum = spr80U_Sheet1.Cells[i, 3].Text;
                        ITR.ITR.ITR1.Schedule80U.UDIDNum = spr80U_Sheet1.Cells[i, 4].Text;
                    }
                }

                // Schedule 80 GGC
                if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
                {
                    // 80GGC rows: column 0 date, 1 cash, 2 other mode, 3 total, 4 eligible, 5
                    // transaction reference, 6 IFSC.
                    ITR.ITR.ITR1.Schedule80GGC = new ITR1U_25MainJson.ITRJson.Schedule80GGCJSon();
                    ITR.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails = new List<ITR1U_25MainJson.ITRJson.Schedule80GGCJSon.Schedule80GGCDetailsJson>();
                    var loopTo23 = checked(spr80GGC_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo23; i++)
                    {
                        var Det80GGC = new ITR1U_25MainJson.ITRJson.Schedule80GGCJSon.Schedule80GGCDetailsJson();
                        if (Information.IsDate(spr80GGC_Sheet1.Cells[i, 0].Text))
                        {
                            Det80GGC.DonationDate = Strings.Format(Conversions.ToDate(spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                        }

                        Det80GGC.DonationAmtCash = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Text)));
                        Det80GGC.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Text)));
                        Det80GGC.DonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Text)));
                        Det80GGC.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Text)));
                        Det80GGC.TransactionRefNum = spr80GGC_Sheet1.Cells[i, 5].Text;
                        Det80GGC.IFSCCode = spr80GGC_Sheet1.Cells[i, 6].Text;
                        ITR.ITR.ITR1.Schedule80GGC.Schedule80GGCDetails.Add(Det80GGC);
                    }

                    ITR.ITR.ITR1.Schedule80GGC.TotalDonationAmtCash80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCCash.Text)));
                    ITR.ITR.ITR1.Schedule80GGC.TotalDonationAmtOtherMode80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCOther.Text)));
                    ITR.ITR.ITR1.Schedule80GGC.TotalDonationsUs80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCTotal.Text)));
                    ITR.ITR.ITR1.Schedule80GGC.TotalEligibleDonationAmt80GGC = checked((long)Math.Round(Conversion.Val(txt80GGCeligibleamt.Text)));
                }

                // Schedule 80 E
                if (Conversion.Val(txtTot80E.Text) > 0d)
                {
                    // Loan schedules 80E, 80EE, 80EEA and 80EEB are written only for a positive
                    // total. Lender type comes from a late-bound Trim on the cell value; name and
                    // account are trimmed text; the date goes out only when it parses.
                    ITR.ITR.ITR1.Schedule80E = new ITR1U_25MainJson.ITRJson.Schedule80EJSon();
                    ITR.ITR.ITR1.Schedule80E.Schedule80EDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson>();
                    var loopTo24 = checked(sprInt80E_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo24; i++)
                    {
                        var Sch80E = new ITR1U_25MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson();
                        Sch80E.LoanTknFrom = Conversions.ToString(NewLateBinding.LateGet(sprInt80E_Sheet1.Cells[i, 0].Value, null, "Trim", new object[] {}, null, null, null));
                        Sch80E.BankOrInstnName = sprInt80E_Sheet1.Cells[i, 1].Text.Trim();
                        Sch80E.LoanAccNoOfBankOrInstnRefNo = sprInt80E_Sheet1.Cells[i, 2].Text.Trim();
                        if (Information.IsDate(sprInt80E_Sheet1.Cells[i, 3].Text)) { Sch80E.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80E_Sheet1.Cells[i, 3].Text.Trim()), "yyyy-MM-dd"); }
                        Sch80E.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 4].Text)));
                        Sch80E.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 5].Text)));
                        Sch80E.Interest80E = checked((long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 6].Text)));
                        ITR.ITR.ITR1.Schedule80E.Schedule80EDtls.Add(Sch80E);
                    }

                    ITR.ITR.ITR1.Schedule80E.TotalInterest80E = checked((long)Math.Round(Conversion.Val(txtTot80E.Text)));
                }

                // Schedule 80 EE
                if (Conversion.Val(txtTot80EE.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80EE = new ITR1U_25MainJson.ITRJson.Schedule80EEJson();
                    ITR.ITR.ITR1.Schedule80EE.Schedule80EEDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson>();
                    var loopTo25 = checked(sprInt80EE_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo25; i++)
                    {
                        var Sch = new ITR1U_25MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson();
                        Sch.LoanTknFrom = Conversions.ToString(NewLateBinding.LateGet(sprInt80EE_Sheet1.Cells[i, 0].Value, null, "Trim", new object[] {}, null, null, null));
                        Sch.BankOrInstnName = sprInt80EE_Sheet1.Cells[i, 1].Text.Trim();
                        Sch.LoanAccNoOfBankOrInstnRefNo = sprInt80EE_Sheet1.Cells[i, 2].Text.Trim();
                        if (Information.IsDate(sprInt80EE_Sheet1.Cells[i, 3].Text)) { Sch.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EE_Sheet1.Cells[i, 3].Text.Trim()), "yyyy-MM-dd"); }

                        Sch.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 4].Text)));
                        Sch.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 5].Text)));
                        Sch.Interest80EE = checked((long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 6].Text)));
                        ITR.ITR.ITR1.Schedule80EE.Schedule80EEDtls.Add(Sch);
                    }

                    ITR.ITR.ITR1.Schedule80EE.TotalInterest80EE = checked((long)Math.Round(Conversion.Val(txtTot80EE.Text)));
                }

                // Schedule 80 EEA
                if (Conversion.Val(txtTot80EEA.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80EEA = new ITR1U_25MainJson.ITRJson.Schedule80EEAJSon();
                    ITR.ITR.ITR1.Schedule80EEA.Schedule80EEADtls = new List<ITR1U_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson>();
                    var loopTo26 = checked(sprInt80EEA_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo26; i++)
                    {
                        var Sch = new ITR1U_25MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson();
                        Sch.LoanTknFrom = Conversions.ToString(NewLateBinding.LateGet(sprInt80EEA_Sheet1.Cells[i, 0].Value, null, "Trim", new object[] {}, null, null, null));
                        Sch.BankOrInstnName = sprInt80EEA_Sheet1.Cells[i, 1].Text.Trim();
                        Sch.LoanAccNoOfBankOrInstnRefNo = sprInt80EEA_Sheet1.Cells[i, 2].Text.Trim();
                        if (Information.IsDate(sprInt80EEA_Sheet1.Cells[i, 3].Text)) { Sch.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEA_Sheet1.Cells[i, 3].Text.Trim()), "yyyy-MM-dd"); }

                        Sch.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 4].Text)));
                        Sch.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 5].Text)));
                        Sch.Interest80EEA = checked((long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 6].Text)));
                        ITR.ITR.ITR1.Schedule80EEA.Schedule80EEADtls.Add(Sch);
                    }

                    // 80EEA also carries the stamp-duty value of the property.
                    ITR.ITR.ITR1.Schedule80EEA.PropStmpDtyVal = checked((long)Math.Round(Conversion.Val(txt80EEAStampValue.Text)));
                    ITR.ITR.ITR1.Schedule80EEA.TotalInterest80EEA = checked((long)Math.Round(Conversion.Val(txtTot80EEA.Text)));
                }

                // Schedule 80 EEB
                if (Conversion.Val(txtTot80EEB.Text) > 0d)
                {
                    ITR.ITR.ITR1.Schedule80EEB = new ITR1U_25MainJson.ITRJson.Schedule80EEBJSon();
                    ITR.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson>();
                    var loopTo27 = checked(sprInt80EEB_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo27; i++)
                    {
                        var Sch = new ITR1U_25MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson();
                        Sch.LoanTknFrom = Conversions.ToString(NewLateBinding.LateGet(sprInt80EEB_Sheet1.Cells[i, 0].Value, null, "Trim", new object[] {}, null, null, null));
                        Sch.BankOrInstnName = sprInt80EEB_Sheet1.Cells[i, 1].Text.Trim();
                        Sch.LoanAccNoOfBankOrInstnRefNo = sprInt80EEB_Sheet1.Cells[i, 2].Text.Trim();
                        if (Information.IsDate(sprInt80EEB_Sheet1.Cells[i, 3].Text)) { Sch.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEB_Sheet1.Cells[i, 3].Text.Trim()), "yyyy-MM-dd"); }

                        Sch.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 4].Text)));
                        Sch.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 5].Text)));
                        Sch.Interest80EEB = checked((long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 6].Text)));
                        Sch.VehicleRegNo = sprInt80EEB_Sheet1.Cells[i, 7].Text;
                        ITR.ITR.ITR1.Schedule80EEB.Schedule80EEBDtls.Add(Sch);
                    }

                    ITR.ITR.ITR1.Schedule80EEB.TotalInterest80EEB = checked((long)Math.Round(Conversion.Val(txtTot80EEB.Text)));
                }

                // Schedule 80 C
                if (spr80CDetails_Sheet1.NonEmptyRowCount > 0)
                {
                    // 80C rows: column 0 amount, column 1 identification number.
                    ITR.ITR.ITR1.Schedule80C = new ITR1U_25MainJson.ITRJson.Schedule80CJSon();
                    ITR.ITR.ITR1.Schedule80C.Schedule80CDtls = new List<ITR1U_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson>();
                    var loopTo28 = checked(spr80CDetails_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo28; i++)
                    {
                        var Sch80c = new ITR1U_25MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson();
                        Sch80c.Amount = checked((long)Math.Round(Conversion.Val(spr80CDetails_Sheet1.Cells[i, 0].Text)));
                        Sch80c.IdentificationNo = spr80CDetails_Sheet1.Cells[i, 1].Text;
                        ITR.ITR.ITR1.Schedule80C.Schedule80CDtls.Add(Sch80c);
                    }

                    ITR.ITR.ITR1.Schedule80C.TotalAmt = checked((long)Math.Round(Conversion.Val(txtTot80C.Text)));
                }

                // Schedule Us 24 B
                if (sprHPInterest_Sheet1.NonEmptyRowCount > 0)
                {
                    // Amounts here use Conversions.ToLong on the cell text rather than Val, so a
                    // blank or non-numeric amount raises an exception that the catch below logs,
                    // and no file is written.
                    ITR.ITR.ITR1.ScheduleUs24B = new ITR1U_25MainJson.ITRJson.ScheduleUs24BJSon();
                    ITR.ITR.ITR1.ScheduleUs24B.ScheduleUs24BDtls = new List<ITR1U_25MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson>();
                    var loopTo29 = checked(sprHPInterest_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo29; i++)
                    {
                        var NewLot = new ITR1U_25MainJson.ITRJson.ScheduleUs24BJSon.ScheduleUs24BDtlsJson();
                        {
                            NewLot.LoanTknFrom = Conversions.ToString(sprHPInterest_Sheet1.Cells[i, 0].Value);
                            NewLot.BankOrInstnName = Strings.Trim(sprHPInterest_Sheet1.Cells[i, 1].Text);
                            NewLot.LoanAccNoOfBankOrInstnRefNo = sprHPInterest_Sheet1.Cells[i, 2].Text;
                            if (Information.IsDate(sprHPInterest_Sheet1.Cells[i, 3].Text))
                            {
                                NewLot.DateofLoan = Strings.Format(Conversions.ToDate(sprHPInterest_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                            }

                            NewLot.TotalLoanAmt = Conversions.ToLong(sprHPInterest_Sheet1.Cells[i, 4].Text);
                            NewLot.LoanOutstndngAmt = Conversions.ToLong(sprHPInterest_Sheet1.Cells[i, 5].Text);
                            NewLot.InterestUs24B = Conversions.ToLong(sprHPInterest_Sheet1.Cells[i, 6].Text);
                        }

                        ITR.ITR.ITR1.ScheduleUs24B.ScheduleUs24BDtls.Add(NewLot);
                    }

                    ITR.ITR.ITR1.ScheduleUs24B.TotalInterestUs24B = checked((long)Math.Round(Conversion.Val(txttotHPInt.Text)));
                }

                // Schedule EA 10(13A)
                if (!blnNewTaxRegime && Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "", false) != 0)
                {
                    // The HRA schedule is written only under the old regime and only when column 1
                    // of row 0 (place of work) is non-empty; rows 1 to 8 supply the amounts in
                    // order.
                    ITR.ITR.ITR1.ScheduleEA10_13A = new ITR1U_25MainJson.ITRJson.ScheduleEA10_13AJSon();
                    ITR.ITR.ITR1.ScheduleEA10_13A.Placeofwork = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[0, 1].Value));
                    ITR.ITR.ITR1.ScheduleEA10_13A.ActlHRARecv = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[1, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[2, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.DtlsSalUsSec171 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[3, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.BasicSalary = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[4, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.DearnessAllwnc = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[5, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.ActlRentPaid10Per = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[6, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.Sal40Or50Per = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[7, 1].Value))));
                    ITR.ITR.ITR1.ScheduleEA10_13A.EligbleExmpAllwncUs13A = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[8, 1].Value))));
                }

                // TDS On salaries
                if (sprTDS16AB_Sheet1.NonEmptyRowCount > 0)
                {
                    // Salary TDS rows: TAN, employer name, income chargeable and TDS; the total
                    // comes from its box.
                    ITR.ITR.ITR1.TDSonSalaries = new ITR1U_25MainJson.ITRJson.TdsonsalariesJSon();
                    ITR.ITR.ITR1.TDSonSalaries.TDSonSalary = new List<ITR1U_25MainJson.ITRJson.TdsonsalariesJSon.TdsonsalaryJson>();
                    var loopTo30 = checked(sprTDS16AB_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo30; i++)
                    {
                        var TDSONSAL = new ITR1U_25MainJson.ITRJson.TdsonsalariesJSon.TdsonsalaryJson();
                        TDSONSAL.EmployerOrDeductorOrCollectDetl = new ITR1U_25MainJson.ITRJson.EmployerordeductororcollectdetlJson();
                        TDSONSAL.EmployerOrDeductorOrCollectDetl.TAN = sprTDS16AB_Sheet1.Cells[i, 0].Text;
                        TDSONSAL.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTDS16AB_Sheet1.Cells[i, 1].Text;
                        TDSONSAL.IncChrgSal = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16AB_Sheet1.Cells[i, 2].Value))));
                        TDSONSAL.TotalTDSSal = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16AB_Sheet1.Cells[i, 3].Value))));
                        ITR.ITR.ITR1.TDSonSalaries.TDSonSalary.Add(TDSONSAL);
                    }

                    ITR.ITR.ITR1.TDSonSalaries.TotalTDSonSalaries = checked((long)Math.Round(Conversion.Val(txtTotTaxDeductedFrmSal.Text)));
                }

                // TDS on others
                if (sprTDS16A_Sheet1.NonEmptyRowCount > 0)
                {
                    // Non-salary TDS rows copy the same columns that the validation checks.
                    ITR.ITR.ITR1.TDSonOthThanSals = new ITR1U_25MainJson.ITRJson.TdsonoththansalsJSon();
                    ITR.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal = new List<ITR1U_25MainJson.ITRJson.TdsonoththansalsJSon.TdsonoththansalJson>();
                    var loopTo31 = checked(sprTDS16A_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo31; i++)
                    {
                        var TDSONOTH = new ITR1U_25MainJson.ITRJson.TdsonoththansalsJSon.TdsonoththansalJson();
                        TDSONOTH.EmployerOrDeductorOrCollectDetl = new ITR1U_25MainJson.ITRJson.EmployerordeductororcollectdetlJson();
                        TDSONOTH.EmployerOrDeductorOrCollectDetl.TAN = sprTDS16A_Sheet1.Cells[i, 0].Text;
                        TDSONOTH.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTDS16A_Sheet1.Cells[i, 1].Text;
                        TDSONOTH.AmtForTaxDeduct = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 2].Value))));
                        TDSONOTH.DeductedYr = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 3].Value));
                        TDSONOTH.TotTDSOnAmtPaid = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 4].Value))));
                        TDSONOTH.ClaimOutOfTotTDSOnAmtPaid = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 5].Value))));
                        TDSONOTH.TDSSection = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 6].Value));
                        ITR.ITR.ITR1.TDSonOthThanSals.TDSonOthThanSal.Add(TDSONOTH);
                    }

                    ITR.ITR.ITR1.TDSonOthThanSals.TotalTDSonOthThanSals = checked((long)Math.Round(Conversion.Val(txtTotAmtClaimed.Text)));
                }

                // TDS 26QC
                if (sprTDS26QC_Sheet1.NonEmptyRowCount > 0)
                {
                    // 26QC year passes through Val, so 2024 stays 2024 and a blank becomes 0.
                    ITR.ITR.ITR1.ScheduleTDS3Dtls = new ITR1U_25MainJson.ITRJson.Scheduletds3dtlsJSon();
                    ITR.ITR.ITR1.ScheduleTDS3Dtls.TotalTDS3Details = checked((long)Math.Round(Conversion.Val(txtTDS26QC.Text)));
                    ITR.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details = new List<ITR1U_25MainJson.ITRJson.Scheduletds3dtlsJSon.Tds3detailsJson>();
                    var loopTo32 = checked(sprTDS26QC_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo32; i++)
                    {
                        var TDSONOTH = new ITR1U_25MainJson.ITRJson.Scheduletds3dtlsJSon.Tds3detailsJson();
                        TDSONOTH.PANofTenant = sprTDS26QC_Sheet1.Cells[i, 0].Text;
                        TDSONOTH.AadhaarofTenant = sprTDS26QC_Sheet1.Cells[i, 1].Text;
                        TDSONOTH.NameOfTenant = sprTDS26QC_Sheet1.Cells[i, 2].Text;
                        TDSONOTH.GrsRcptToTaxDeduct = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 3].Value))));
                        TDSONOTH.DeductedYr = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 4].Value)));
                        TDSONOTH.TDSDeducted = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 5].Value))));
                        TDSONOTH.TDSClaimed = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 6].Value))));
                        TDSONOTH.TDSSection = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 7].Value));
                        ITR.ITR.ITR1.ScheduleTDS3Dtls.TDS3Details.Add(TDSONOTH);
                    }
                }

                // TCS
                if (sprTCS_Sheet1.NonEmptyRowCount > 0)
                {
                    // The TCS year is converted the same way; columns 4 and 5 are the TCS and the
                    // part claimed this year.
                    ITR.ITR.ITR1.ScheduleTCS = new ITR1U_25MainJson.ITRJson.ScheduletcsJSon();
                    ITR.ITR.ITR1.ScheduleTCS.TotalSchTCS = checked((long)Math.Round(Conversion.Val(txtTotalTCS.Text)));
                    ITR.ITR.ITR1.ScheduleTCS.TCS = new List<ITR1U_25MainJson.ITRJson.ScheduletcsJSon.TCSJson>();
                    var loopTo33 = checked(sprTCS_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo33; i++)
                    {
                        var TDSONOTH = new ITR1U_25MainJson.ITRJson.ScheduletcsJSon.TCSJson();
                        TDSONOTH.EmployerOrDeductorOrCollectDetl = new ITR1U_25MainJson.ITRJson.EmployerordeductororcollectdetlJson();
                        TDSONOTH.EmployerOrDeductorOrCollectDetl.TAN = sprTCS_Sheet1.Cells[i, 0].Text;
                        TDSONOTH.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName = sprTCS_Sheet1.Cells[i, 1].Text;
                        TDSONOTH.AmtTaxCollected = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 2].Value))));
                        TDSONOTH.CollectedYr = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 3].Value)));
                        TDSONOTH.TotalTCS = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 4].Value))));
                        TDSONOTH.AmtTCSClaimedThisYear = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 5].Value))));
                        ITR.ITR.ITR1.ScheduleTCS.TCS.Add(TDSONOTH);
                    }
                }

                // Tax payment
                if (sprTxPayment_Sheet1.NonEmptyRowCount > 0)
                {
                    // Tax-payment rows; PaymentType is written only in save mode, so the saved
                    // file keeps the payment type and the filing file does not.
                    ITR.ITR.ITR1.TaxPayments = new ITR1U_25MainJson.ITRJson.TaxpaymentsJSon();
                    ITR.ITR.ITR1.TaxPayments.TaxPayment = new List<ITR1U_25MainJson.ITRJson.TaxpaymentsJSon.TaxpaymentJson>();
                    var loopTo34 = checked(sprTxPayment_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo34; i++)
                    {
                        var Taxp = new ITR1U_25MainJson.ITRJson.TaxpaymentsJSon.TaxpaymentJson();
                        if (blnSaveReturn)
                        {
                            Taxp.PaymentType = sprTxPayment_Sheet1.Cells[i, 0].Text;
                        }

                        // A blank BSR code becomes 0 through IIf; both arms are evaluated, which
                        // is harmless for plain text.
                        Taxp.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprTxPayment_Sheet1.Cells[i, 1].Text, "", false) == 0, 0, sprTxPayment_Sheet1.Cells[i, 1].Text));
                        if (Information.IsDate(sprTxPayment_Sheet1.Cells[i, 2].Text))
                        {
                            Taxp.DateDep = Strings.Format(Conversions.ToDate(sprTxPayment_Sheet1.Cells[i, 2].Text), "yyyy-MM-dd");
                        }

                        // A blank challan serial becomes 0, otherwise the text is converted with
                        // ToLong.
                        Taxp.SrlNoOfChaln = Conversions.ToLong(Interaction.IIf(Operators.CompareString(sprTxPayment_Sheet1.Cells[i, 3].Text, "", false) == 0, 0, sprTxPayment_Sheet1.Cells[i, 3].Text));
                        Taxp.Amt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTxPayment_Sheet1.Cells[i, 4].Value))));
                        ITR.ITR.ITR1.TaxPayments.TaxPayment.Add(Taxp);
                    }

                    ITR.ITR.ITR1.TaxPayments.TotalTaxPayments = checked((long)Math.Round(Conversion.Val(txtTotAdvTxAmt.Text)));
                }

                // Verification
                ITR.ITR.ITR1.Verification = new ITR1U_25MainJson.ITRJson.VerificationJSon();
                // Verification name, father's name and PAN are trimmed.
                ITR.ITR.ITR1.Verification.Declaration = new ITR1U_25MainJson.ITRJson.VerificationJSon.DeclarationJson();
                ITR.ITR.ITR1.Verification.Declaration.AssesseeVerName = Strings.Trim(txtFullName.Text);
                ITR.ITR.ITR1.Verification.Declaration.FatherName = Strings.Trim(txtFatherName.Text);
                ITR.ITR.ITR1.Verification.Declaration.AssesseeVerPAN = Strings.Trim(txtVerificationPAN.Text);
                // The capacity code is the text before the first hyphen; without a hyphen an empty
                // string is written.
                if (cboCapacity.Text.Contains("-"))
                {
                    ITR.ITR.ITR1.Verification.Capacity = cboCapacity.Text.Split('-')[0];
                }
                else
                {
                    ITR.ITR.ITR1.Verification.Capacity = "";
                }

                ITR.ITR.ITR1.Verification.Place = Strings.Trim(txtFormPlace.Text);
                // CompareString treats null as an empty string, so the preparer block is written
                // whenever the ID box holds any text.
                if (Operators.CompareString(txtTRPIDNo.Text, (string)null, false) != 0)
                {
                    ITR.ITR.ITR1.TaxReturnPreparer = new ITR1U_25MainJson.ITRJson.TaxreturnpreparerJSon();
                    ITR.ITR.ITR1.TaxReturnPreparer.IdentificationNoOfTRP = Strings.Trim(txtTRPIDNo.Text);
                    ITR.ITR.ITR1.TaxReturnPreparer.NameOfTRP = txtNameOfTRP.Text;
                    ITR.ITR.ITR1.TaxReturnPreparer.ReImbFrmGov = checked((long)Math.Round(Conversion.Val(txtTRPAmount.Text)));
                }

                // 139(8A)
                ITR.ITR.ITR1.PartA_139_8A = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson();
                // The 139(8A) part starts from the updated-return PAN, name and Aadhaar boxes.
                ITR.ITR.ITR1.PartA_139_8A.PAN = mskITRUpan.Text;
                ITR.ITR.ITR1.PartA_139_8A.Name = Strings.Trim(txtITRUAssesseeName.Text);
                ITR.ITR.ITR1.PartA_139_8A.AadhaarCardNo = txtITRUAdhaarNo.Text;
                if (Operators.CompareString(txtAadharId.Text, "", false) != 0)
                {
                    ITR.ITR.ITR1.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text;
                }

                ITR.ITR.ITR1.PartA_139_8A.AadhaarEnrolmentId = txtITRUAdhaarId.Text;
                // The assessment year of this part is a fixed literal rather than strAY.
                ITR.ITR.ITR1.PartA_139_8A.AssessmentYear = "2025";
                ITR.ITR.ITR1.PartA_139_8A.PreviouslyFiledForThisAY = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0, "Y", "N"));
                // Split returns the whole text when there is no hyphen, so an empty combo writes
                // an empty string.
                ITR.ITR.ITR1.PartA_139_8A.PreviouslyFiledForThisAY_139_8A = cboITRUField139.Text.Split('-')[0];
                if (Operators.CompareString(cboITRUField139.Text, "", false) != 0)
                {
                    ITR.ITR.ITR1.PartA_139_8A.Applicable_139_8A = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson.Applicable_139_8AJson();
                    ITR.ITR.ITR1.PartA_139_8A.Applicable_139_8A.ITRForm = cboITRUITRType.Text;
                    ITR.ITR.ITR1.PartA_139_8A.Applicable_139_8A.AcknowledgementNo = txtITRUAck.Text;
                    if (Information.IsDate(mskITRUDate.Text))
                    {
                        ITR.ITR.ITR1.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate = Strings.Format(Conversions.ToDate(mskITRUDate.Text), "yyyy-MM-dd");
                    }
                }

                ITR.ITR.ITR1.PartA_139_8A.LaidOutIn_139_8A = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUfill139.Text, "Yes", false) == 0, "Y", "N"));
                // The form that updates income is fixed to ITR1.
                ITR.ITR.ITR1.PartA_139_8A.ITRFormUpdatingInc = "ITR1";
                // Reasons are written by cell value, one entry per filled row.
                if (sprITRUReasons_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.PartA_139_8A.UpdatingInc = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson.UpdatingIncJson();
                    ITR.ITR.ITR1.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls = new List<ITR1U_25MainJson.ITRJson.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson>();
                    var loopTo35 = checked(sprITRUReasons_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo35; i++)
                    {
                        var rsn = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson();
                        rsn.ReasonsForUpdatingIncome = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprITRUReasons_Sheet1.Cells[i, 0].Value));
                        ITR.ITR.ITR1.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls.Add(rsn);
                    }
                }

                ITR.ITR.ITR1.PartA_139_8A.UpdatedReturnDuringPeriod = cboITRUTaxReturn.Text.Split('-')[0];
                // Carried-forward details appear when the credit combo is answered or the return
                // sheet has rows; Yes maps to Y, anything else to N.
                if (Operators.CompareString(cboITRUTaxcredit.Text, "", false) != 0 | sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson();
                    ITR.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation = Conversions.ToString(Interaction.IIf(Operators.CompareString(cboITRUTaxcredit.Text, "Yes", false) == 0, "Y", "N"));
                    if (sprITRUReturn_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UDYear = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson();
                        ITR.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls = new List<ITR1U_25MainJson.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson>();
                        var loopTo36 = checked(sprITRUReturn_Sheet1.NonEmptyRowCount - 1);
                        for (i = 0; i <= loopTo36; i++)
                        {
                            var ud = new ITR1U_25MainJson.ITRJson.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson();
                            ud.UnabsorbedDepreciationYear = sprITRUReturn_Sheet1.Cells[i, 0].Text;
                            ud.ReturnFiledEffectFlg = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprITRUReturn_Sheet1.Cells[i, 1].Value));
                            ud.ReturnType = Conversions.ToString(RuntimeHelpers.GetObjectValue(sprITRUReturn_Sheet1.Cells[i, 2].Value));
                            ITR.ITR.ITR1.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls.Add(ud);
                        }
                    }
                }

                // Part B
                ITR.ITR.ITR1.PartB_ATI = new ITR1U_25MainJson.ITRJson.PartB_ATIJson();
                // Part B-ATI amounts are rounded copies of the updated-return boxes.
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.HeadOfIncJson();
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc.Salaries = checked((long)Math.Round(Conversion.Val(txtITRUSal.Text)));
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromHP = checked((long)Math.Round(Conversion.Val(txtITRUHP.Text)));
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromBP = checked((long)Math.Round(Conversion.Val(txtITRUBP.Text)));
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromCG = checked((long)Math.Round(Conversion.Val(txtITRUCG.Text)));
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc.IncomeFromOS = checked((long)Math.Round(Conversion.Val(txtITRUOS.Text)));
                ITR.ITR.ITR1.PartB_ATI.HeadOfInc.Total = checked((long)Math.Round(Conversion.Val(txtITRUTotHead.Text)));
                ITR.ITR.ITR1.PartB_ATI.LatestTotInc = checked((long)Math.Round(Conversion.Val(txtITRUtotInconLastValidRet.Text)));
                ITR.ITR.ITR1.PartB_ATI.UpdatedTotInc = checked((long)Math.Round(Conversion.Val(txtITRUTotIncPartBTI.Text)));
                ITR.ITR.ITR1.PartB_ATI.AmtPayable = checked((long)Math.Round(Conversion.Val(txtITRUAmtPayable.Text)));
                ITR.ITR.ITR1.PartB_ATI.AmtRefundable = checked((long)Math.Round(Conversion.Val(txtITRUAmtRefundable.Text)));
                ITR.ITR.ITR1.PartB_ATI.LastAmtPayable = checked((long)Math.Round(Conversion.Val(txtITRUAmtPayableonLastValidRet.Text)));
                ITR.ITR.ITR1.PartB_ATI.Refund = checked((long)Math.Round(Conversion.Val(txtITRURefundClaimed.Text)));
                ITR.ITR.ITR1.PartB_ATI.TotRefund = checked((long)Math.Round(Conversion.Val(txtITRURefundIssue.Text)));
                ITR.ITR.ITR1.PartB_ATI.FeeIncUS234F = checked((long)Math.Round(Conversion.Val(txtITRU234F.Text)));
                ITR.ITR.ITR1.PartB_ATI.RegAssessementTAX = checked((long)Math.Round(Conversion.Val(txtITRURegularSA.Text)));
                ITR.ITR.ITR1.PartB_ATI.AggrLiabilityRefund = checked((long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text)));
                ITR.ITR.ITR1.PartB_ATI.AggrLiabilityNoRefund = checked((long)Math.Round(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text)));
                ITR.ITR.ITR1.PartB_ATI.AddtnlIncTax = checked((long)Math.Round(Conversion.Val(txtITRUAddiTaxLia.Text)));
                ITR.ITR.ITR1.PartB_ATI.NetPayable = checked((long)Math.Round(Conversion.Val(txtITRUNetAmtPayable.Text)));
                ITR.ITR.ITR1.PartB_ATI.TaxUS140B = checked((long)Math.Round(Conversion.Val(txtITRUTax140B.Text)));
                ITR.ITR.ITR1.PartB_ATI.TaxDue10_11 = checked((long)Math.Round(Conversion.Val(txtITRUTaxDue.Text)));
                if (sprITRUTxPayment_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT1 = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.ScheduleIT1Json();
                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT1.TaxPayment1 = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json();
                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments = new List<ITR1U_25MainJson.ITRJson.PartB_ATIJson.ITTaxPaymentsJson>();
                    var loopTo37 = checked(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo37; i++)
                    {
                        var Taxp = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.ITTaxPaymentsJson();
                        {
                            // slno is the 1-based row number, passed through a string and back to
                            // long.
                            Taxp.slno = Conversions.ToLong(checked(i + 1).ToString());
                            Taxp.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment_Sheet1.Cells[i, 0].Text));
                            if (Information.IsDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text))
                            {
                                Taxp.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                            }

                            // The challan serial uses ToLong on the cell value, so a blank cell is
                            // handled by that conversion rather than mapped to 0 as the BSR code
                            // is.
                            Taxp.SrlNoOfChaln = Conversions.ToLong(RuntimeHelpers.GetObjectValue(sprITRUTxPayment_Sheet1.Cells[i, 2].Value));
                            Taxp.Amt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRUTxPayment_Sheet1.Cells[i, 3].Value))));
                        }

                        ITR.ITR.ITR1.PartB_ATI.ScheduleIT1.TaxPayment1.ITTaxPayments.Add(Taxp);
                    }

                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT1.Total = checked((long)Math.Round(Conversion.Val(txtITRU140B.Text)));
                }

                if (sprITRUTxPayment2_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT2 = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.ScheduleIT2Json();
                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT2.TaxPayment2 = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json();
                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments = new List<ITR1U_25MainJson.ITRJson.PartB_ATIJson.ITTaxPaymentsJson>();
                    var loopTo38 = checked(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo38; i++)
                    {
                        var Taxp = new ITR1U_25MainJson.ITRJson.PartB_ATIJson.ITTaxPaymentsJson();
                        // The second payment schedule repeats the first, but its amount also uses
                        // ToLong on the value instead of Val.
                        Taxp.slno = Conversions.ToLong(checked(i + 1).ToString());
                        Taxp.BSRCode = Conversions.ToString(Interaction.IIf(Operators.CompareString(sprITRUTxPayment2_Sheet1.Cells[i, 0].Text, "", false) == 0, 0, sprITRUTxPayment2_Sheet1.Cells[i, 0].Text));
                        if (Information.IsDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text))
                        {
                            Taxp.DateDep = Strings.Format(Conversions.ToDate(sprITRUTxPayment2_Sheet1.Cells[i, 1].Text), "yyyy-MM-dd");
                        }

                        Taxp.SrlNoOfChaln = Conversions.ToLong(RuntimeHelpers.GetObjectValue(sprITRUTxPayment2_Sheet1.Cells[i, 2].Value));
                        Taxp.Amt = Conversions.ToLong(RuntimeHelpers.GetObjectValue(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value));
                        ITR.ITR.ITR1.PartB_ATI.ScheduleIT2.TaxPayment2.ITTaxPayments.Add(Taxp);
                    }

                    ITR.ITR.ITR1.PartB_ATI.ScheduleIT2.Total = checked((long)Math.Round(Conversion.Val(txtITRU140B2.Text)));
                }

                ITR.ITR.ITR1.PartB_ATI.ReleifUS89 = checked((long)Math.Round(Conversion.Val(txtITRURelifamt.Text)));

                // Convert to JSON
                string jsonstre;
                // Serialized with default Newtonsoft.Json settings and written over any file at
                // streRF.
                jsonstre = JsonConvert.SerializeObject(ITR);
                File.WriteAllText(streRF, jsonstre);
                // Outside save mode the file is passed to TPITRMod1.ConvertJSONToString with 1 and
                // the method returns false even after a successful write; only save mode returns
                // true.
                if (!blnSaveReturn)
                {
                    TPITRMod1.ConvertJSONToString(streRF, 1);
                }
                else
                {
                    functionReturnValue = true;
                }

                ITR = null;
            }
            catch (Exception ex)
            {
                // The error name passed to ClsError.LogError is this text.
                var argErrorName = "frmITR1 - GenerateJson()";
                ClsError.LogError(ref argErrorName);
                ClsError.ReportErrors();
            }

            return functionReturnValue;
        }

  /// <summary>
  /// Lets the user pick a JSON file and load it into a cleared form; cancelling returns before
  /// anything is cleared.
  /// </summary>
  private void PicImportJson_Click(object sender, EventArgs e)
  {
   try
   {
    OpenFileDialog CommonDialog1_Open = new OpenFileDialog();
    CommonDialog1_Open.DefaultExt = ".json";
    CommonDialog1_Open.Filter = "Json File (*.json)|*.json";
    if (CommonDialog1_Open.ShowDialog() == DialogResult.Cancel)
    {
     return;
    }

    // ClearForm runs before ImportJSon so rows left from the current return do not survive the
    // import.
    ClearForm();
    ImportJSon(CommonDialog1_Open.FileName);
    lblFillFrom.Text = "Form Json File";
    lblFillFrom.ForeColor = System.Drawing.Color.Blue;
    // The save-to-computation button becomes visible only after an import.
    btnSaveToComputation.Visible = true;

   }
   catch (Exception exc)
   {
    // ProjectData sets the error for VB error reporting and clears it after logging.
    global::Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(exc);
    Exception ex = exc;
    string strMethod = "frmITR1 - PicImportJson_Click()";
    ClsError.LogError(ref strMethod);
    ClsError.ReportErrors();
    global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
   }
  }


        /// <summary>
        /// Fills the comparison report on the default instance of frmComputationDetails: column 2
        /// from this form's boxes, column 1 from the first row of dtTaxDetails and a few database
        /// sums. Rows whose two columns differ are then coloured red.
        /// </summary>
        private void ComputationDetails()
        {

            My.MyProject.Forms.frmComputationDetails.lblName.Text = Microsoft.VisualBasic.Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            My.MyProject.Forms.frmComputationDetails.Show();
            My.MyProject.Forms.frmComputationDetails.BringToFront();
            // Report rows 0 salary, 1 house property, 8 LTCG, 10 other sources, 16 deductions, 17
            // total income, 21 tax with cess, 22 TDS, 23 TCS, 24 advance tax, 25 self-assessment
            // plus 140B, 26 total paid plus 140B, 27 tax due, 28 refund; the remaining rows get 0.
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 2].Value = Conversion.Val(txtSalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 2].Value = Conversion.Val(txtHouseIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 2].Value = Conversion.Val(txtLTCG112A.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 2].Value = Conversion.Val(txtOtherIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[13, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[15, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 2].Value = Conversion.Val(txtTotalDeduction.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value = Conversion.Val(txtTotalIncome.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[18, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[19, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[20, 2].Value = 0;
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 2].Value = Conversion.Val(txtTaxPlusSCEduCess.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 2].Value = Conversion.Val(txtTDSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 2].Value = Conversion.Val(txtTCSPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 2].Value = Conversion.Val(txtAdvTaxPaid.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 2].Value = Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[26, 2].Value = Conversion.Val(txtTotalTaxPaid.Text) + Conversion.Val(txtITRUTax140B.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(txtITRUTaxDue.Text);
            My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(txtRefund.Text);
            // Column 1 is filled only when dtTaxDetails has rows; otherwise it keeps what the
            // report form already holds.
            if (dtTaxDetails.Rows.Count > 0)
            {
                // IIf with IsDBNull maps a database null to 0; both arms are evaluated, which only
                // reads the same cell.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[0, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SalIncome"]), 0, dtTaxDetails.Rows[0]["SalIncome"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[1, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["HPIncome"]), 0, dtTaxDetails.Rows[0]["HPIncome"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[2, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["BussIncome"]), 0, dtTaxDetails.Rows[0]["BussIncome"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[3, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpeculationProfit"]), 0, dtTaxDetails.Rows[0]["SpeculationProfit"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[4, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["SpecifiedProfit"]), 0, dtTaxDetails.Rows[0]["SpecifiedProfit"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[5, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG111A"]), 0, dtTaxDetails.Rows[0]["STCG111A"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[6, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCG30"]), 0, dtTaxDetails.Rows[0]["STCG30"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[7, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["STCGOther"]), 0, dtTaxDetails.Rows[0]["STCGOther"]));
                // Row 8 adds LTCG10 and LTCG125, e.g. 30000 and 20000 give 50000.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[8, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG10"]), 0, dtTaxDetails.Rows[0]["LTCG10"])) + Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG125"]), 0, dtTaxDetails.Rows[0]["LTCG125"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[9, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["LTCG20"]), 0, dtTaxDetails.Rows[0]["LTCG20"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["OthIncome"]), 0, dtTaxDetails.Rows[0]["OthIncome"]));
                // Row 10 adds clubbing income to other income.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[10, 1].Value) + Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["ClubbingIncome"]), 0, dtTaxDetails.Rows[0]["ClubbingIncome"]));
                // DBNull.ToString gives an empty string, so Val turns a null CasualIncome into 0.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[11, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["CasualIncome"].ToString());
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[12, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["RaceHorsesProfit"]), 0, dtTaxDetails.Rows[0]["RaceHorsesProfit"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[16, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["DeductibleAmtTotal"]), 0, dtTaxDetails.Rows[0]["DeductibleAmtTotal"]));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[21, 1].Value = Conversion.Val(Interaction.IIf(Information.IsDBNull(dtTaxDetails.Rows[0]["TaxPlusCess"]), 0, dtTaxDetails.Rows[0]["TaxPlusCess"]));
                // Row 17 adds income after set-off and LTCG after set-off.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["IncomeAfterSetOff"].ToString()) + Conversion.Val(dtTaxDetails.Rows[0]["LTCGAfterSetOff"].ToString());

                long lngTotTCSCr = 0;
                // Sums claimed TCS for this assessee and year; single quotes in strAY are doubled
                // before the text goes into the query.
                TPITRMod1.strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "' and TDSTCS='TCS'";
                lngTotTCSCr = System.Convert.ToInt64(Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));

                // The stored TDSTCS figure is split: TCS goes to row 23 and the rest to row 22,
                // e.g. 12000 with 2000 TCS gives 10000 and 2000.
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[22, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["TDSTCS"].ToString()) - lngTotTCSCr;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[23, 1].Value = lngTotTCSCr;
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[24, 1].Value = Conversion.Val(dtTaxDetails.Rows[0]["AdvTaxPaid"].ToString());

                // Row 25 adds SAPaid, the 140B(1) payments of this assessee and year, and
                // TaxPaidBeforeSA.
                long lngTotTaxPaidBeforeSA = System.Convert.ToInt64(Math.Round(Conversion.Val(dtTaxDetails.Rows[0]["SAPaid"].ToString())));
                TPITRMod1.strsql = "Select sum(Amt) from ITRUTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "' AND PaymentType = '140B(1)'";
                lngTotTaxPaidBeforeSA = System.Convert.ToInt64(Math.Round(lngTotTaxPaidBeforeSA + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
                lngTotTaxPaidBeforeSA = System.Convert.ToInt64(Math.Round(lngTotTaxPaidBeforeSA + Conversion.Val(dtTaxDetails.Rows[0]["TaxPaidBeforeSA"].ToString())));
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[25, 1].Value = lngTotTaxPaidBeforeSA;
                // Row 27 takes Taxdue from the ITRU table.
                TPITRMod1.strsql = "Select Taxdue from ITRU where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
            }

            // When the stored tax due exceeds the form's by less than 20, or is smaller, column 2
            // takes column 1's value and the row compares equal, e.g. 1015 against 1000 becomes
            // 1015 and 900 against 1000 becomes 900.
            if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value) < 20d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[27, 1].Value);
            }
            // Same rule for the refund row.
            if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value) < 20d)
            {
                My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 2].Value = Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[28, 1].Value);
            }

            // Row 17 is flagged only for a difference above 20 in either direction, e.g. 500000
            // against 500015 stays white; every other row is flagged on any difference.
            var iData = false;
            var loopTo = (short)(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1);
            for (short j = 0, loopTo1 = loopTo; j <= loopTo1; j++)
            {
                if (j == 17)
                {
                    if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) > 20d)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[j].BackColor = Color.Red;
                        iData = true;
                    }
                    else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 1].Value) - Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[17, 2].Value) > 20d)
                    {
                        My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[j].BackColor = Color.Red;
                        iData = true;
                    }
                }
                else if (Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[j, 1].Value) != Conversion.Val(My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Cells[j, 2].Value))
                {
                    My.MyProject.Forms.frmComputationDetails.sprComputationReport_Sheet1.Rows[j].BackColor = Color.Red;
                    iData = true;
                }
            }

            // The message always starts with the exempt-income total and a line break.
            My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = "Total Exempt Income Rs. " + Conversion.Val(txtExemptOth.Text).ToString() + "\r\n";
            if (Conversion.Val(txtRelief89.Text) > 0d)
            {
                My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text + "The assessee has claimed relief u/s 89(1), so don't forget to furnishing the Form 10E online.";
            }

            // i is reset to 0 and advanced in step with iRow, so each filled other-sources row is
            // read once.
            iData = false;
            i = 0;
            for (int iRow = 0, loopTo2 = (sprOS_Sheet1.NonEmptyRowCount - 1); iRow <= loopTo2; iRow++)
            {
                if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "89A", false))
                    iData = true;
                i = i + 1;
            }
            // Any 89A amount, either 89A relief, or an 89A row adds the Form 10EE reminder.
            if (Conversion.Val(txtSalNotified89A.Text) != 0d | Conversion.Val(txtIncreliefus89A.Text) != 0d | Conversion.Val(txtIncreliefus89AOS.Text) != 0d | iData)
            {
                My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text = My.MyProject.Forms.frmComputationDetails.lblOthMsg.Text + "Before upload Return please make sure to submit Form 10EE to claim relief u/s 89A either under Salary or under Other Sources.";
            }
        }

        /// <summary>
        /// Each wrapper stores and returns its backing field; MethodImplOptions.Synchronized makes
        /// the setter lock on the form instance, so two sets cannot interleave.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80CDetails_Sheet1
        {
            get
            {
                return _spr80CDetails_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80CDetails_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1a_Sheet1
        {
            get
            {
                return _spr80DHealthIns1a_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80DHealthIns1a_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1b_Sheet1
        {
            get
            {
                return _spr80DHealthIns1b_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80DHealthIns1b_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2a_Sheet1
        {
            get
            {
                return _spr80DHealthIns2a_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80DHealthIns2a_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2b_Sheet1
        {
            get
            {
                return _spr80DHealthIns2b_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80DHealthIns2b_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
        {
            get
            {
                return _sprHPInterest_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprHPInterest_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprHRACalculation_Sheet1
        {
            get
            {
                return _sprHRACalculation_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprHRACalculation_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprInt80EEA_Sheet1
        {
            get
            {
                return _sprInt80EEA_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprInt80EEA_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprInt80EEB_Sheet1
        {
            get
            {
                return _sprInt80EEB_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprInt80EEB_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprInt80EE_Sheet1
        {
            get
            {
                return _sprInt80EE_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprInt80EE_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprInt80E_Sheet1
        {
            get
            {
                return _sprInt80E_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprInt80E_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same plain wrapper for the 80EEA stamp-value box.
        /// </summary>
        internal virtual TextBox txt80EEAStampValue
        {
            get
            {
                return _txt80EEAStampValue;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80EEAStampValue = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCGCost
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCGCost;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _txtCGCost = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCGSale
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCGSale;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                _txtCGSale = value;
            }
        }

        /// <summary>
        /// Replacing the box unhooks the handler from the old control and hooks it to the new, so
        /// only the current box recomputes total income and the handler is never attached twice.
        /// </summary>
        internal virtual TextBox txtGrossTotalIncomeinLTCG112a
        {
            get
            {
                return _txtGrossTotalIncomeinLTCG112a;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtGrossTotalIncomeinLTCG112a_TextChanged;
                if (_txtGrossTotalIncomeinLTCG112a != null)
                {
                    _txtGrossTotalIncomeinLTCG112a.TextChanged -= eventHandler;
                }

                _txtGrossTotalIncomeinLTCG112a = value;
                if (_txtGrossTotalIncomeinLTCG112a != null)
                {
                    _txtGrossTotalIncomeinLTCG112a.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Two TextChanged handlers run in the order added: txtSalIncome_TextChanged, then
        /// txtLTCG112A_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtLTCG112A
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLTCG112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            [System.Diagnostics.DebuggerNonUserCode()]
            set
            {
                // New delegates are created on each set; removal still works because delegates to
                // the same target and method compare equal.
                EventHandler eventHandler = new EventHandler(txtSalIncome_TextChanged);
                EventHandler eventHandler1 = new EventHandler(txtLTCG112A_TextChanged);
                if (_txtLTCG112A != null)
                {
                    _txtLTCG112A.TextChanged -= eventHandler;
                    _txtLTCG112A.TextChanged -= eventHandler1;
                }

                _txtLTCG112A = value;
                if (_txtLTCG112A != null)
                {
                    _txtLTCG112A.TextChanged += eventHandler;
                    _txtLTCG112A.TextChanged += eventHandler1;
                }
            }
        }

        internal virtual TextBox txtTot80C
        {
            get
            {
                return _txtTot80C;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80C = value;
            }
        }

        internal virtual TextBox txtTot80E
        {
            get
            {
                return _txtTot80E;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80E = value;
            }
        }

        internal virtual TextBox txtTot80EE
        {
            get
            {
                return _txtTot80EE;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80EE = value;
            }
        }

        internal virtual TextBox txtTot80EEA
        {
            get
            {
                return _txtTot80EEA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80EEA = value;
            }
        }

        internal virtual TextBox txtTot80EEB
        {
            get
            {
                return _txtTot80EEB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80EEB = value;
            }
        }

        internal virtual TextBox txttotHPInt
        {
            get
            {
                return _txttotHPInt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txttotHPInt = value;
            }
        }

        /// <summary>
        /// Backing fields of the wrappers above, read only through them.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _spr80CDetails_Sheet1;

        private FarPoint.Win.Spread.SheetView _spr80DHealthIns1a_Sheet1;

        private FarPoint.Win.Spread.SheetView _spr80DHealthIns1b_Sheet1;

        private FarPoint.Win.Spread.SheetView _spr80DHealthIns2a_Sheet1;

        private FarPoint.Win.Spread.SheetView _spr80DHealthIns2b_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprHPInterest_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprHRACalculation_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprInt80EEA_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprInt80EEB_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprInt80EE_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprInt80E_Sheet1;

        private TextBox _txt80EEAStampValue;

        private System.Windows.Forms.TextBox _txtCGCost;

        private System.Windows.Forms.TextBox _txtCGSale;

        private TextBox _txtGrossTotalIncomeinLTCG112a;

        private System.Windows.Forms.TextBox _txtLTCG112A;

        private TextBox _txtTot80C;

        private TextBox _txtTot80E;

        private TextBox _txtTot80EE;

        private TextBox _txtTot80EEA;

        private TextBox _txtTot80EEB;

        private TextBox _txttotHPInt;

        /// <summary>
        /// Total income is the gross including 112A LTCG minus deductions. A positive result is
        /// passed to TPITRMod1.RoundNumberToNearest10 and Math.Round; zero or negative shows 0,
        /// e.g. 100000 against 150000 of deductions gives 0. The box's text is written twice, once
        /// raw and once rounded.
        /// </summary>
        private void txtGrossTotalIncomeinLTCG112a_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalIncome.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text) - Conversion.Val(txtTotalDeduction.Text));
            if (Conversion.Val(txtTotalIncome.Text) > 0.0d)
                txtTotalIncome.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))));
            else
                txtTotalIncome.Text = Conversions.ToString(0);
        }

		/// <summary>
		/// Changing LTCG updates the gross including LTCG, whose own TextChanged handler then
		/// recomputes total income, so one edit runs through both boxes.
		/// </summary>
		private void txtLTCG112A_TextChanged(object sender, EventArgs e)
		{
			txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
		}


        /// <summary>
        /// Runs WordPopulation and restores the default cursor; a failure is logged under this
        /// event's name.
        /// </summary>
        private void PicPreview_Click(object sender, EventArgs e)
        {
            ProjectData.ClearProjectError();
            try
            {
                WordPopulation();
                Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);

                string argstrEventName = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref argstrEventName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Saves the form as a JSON file under DBPath\ITR with blnSaveReturn set, so GenerateJson
        /// includes payment types and returns true. An empty DBPath stops before anything is
        /// written.
        /// </summary>
        private void PicSave_Click(object sender, EventArgs e)
        {
            try
            {
                this.blnSaveReturn = true;
                if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
                {
                    Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly);
                    return;
                }
                string strFileToSave;
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    strFileToSave = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + @" " + TPITRMod1.strAY + @"R";
                }
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    strFileToSave = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + @" " + TPITRMod1.strAY + @"I";
                }
                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    strFileToSave = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + @" " + TPITRMod1.strAY + @"D";
                }
                else
                {
                    strFileToSave = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + @" " + TPITRMod1.strAY;
                }
                // The ITR folder is created when absent and an existing file is deleted before
                // writing.
                string itrDirecoty = TPITRMod1.DBPath + @"\ITR";
                if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(itrDirecoty))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(itrDirecoty);
                }
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFileToSave))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFileToSave);
                }
                // A false result shows an error message, but the database copy and label update
                // below still run.
                if (Conversions.ToBoolean(GenerateJson(strFileToSave)) == false)
                {
                    TPITRMod1.ShowErrorMessage("");
                }
                // When blnSaveinDB is set, the saved file is handed to clsSaveXMLtoDB under the
                // name ITR4.
                if (TPITRMod1.blnSaveinDB)
                {
                    var objSaveXML = new clsSaveXMLtoDB();
                    objSaveXML.savefilestoDB("ITR4", strFileToSave);
                }
                lblFillFrom.Text = "Form Saved";
                lblFillFrom.ForeColor = System.Drawing.Color.Red;
                // The flag is cleared so later exports run in filing mode.
                this.blnSaveReturn = false;
            }

            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Exception exc = ex;
                string strProcName = "frmITR4S - PicSave_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

		/// <summary>
		/// Rebuilds the four saved-file paths and restores the acknowledgement number and date from
		/// strAckNo and strAckDate. The loading step is skipped while blnLoadFormITR is set;
		/// otherwise a saved file of the chosen type is imported, or the user may clear the form
		/// and fill it from the computation.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			txtAcknowNo.Text = strAckNo;
			txtRetDate.Text = strAckDate;
			if (!blnLoadFormITR)
			{
				if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
				{
					// FileSystem.Dir returns an empty string when no file matches, so a non-empty
					// result means the saved file exists.
					if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileRevised);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						// ClearForm runs before the fill so the computation data lands on empty
						// sheets.
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					// Choosing Revised also sets the return code combo text.
					cboReturnCode.Text = "17-Revised Return-139(5)";
				}
				else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
				{
					// Rectification shows an explanatory message and moves focus to the surname
					// box before loading.
					TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
					txtLastName.Focus();
					if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileIntimation);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
				}
				else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
				{
					if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
					{
						ImportJSon(streReturnFileDefective);
						lblFillFrom.Text = "Fill from Saved Data";
						lblFillFrom.ForeColor = Color.Red;
					}
					else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
					{
						ClearForm();
						PicFillFrmComputation_Click(null, null);
					}
					else
					{
						lblFillFrom.Text = "Fill from Original Data";
						lblFillFrom.ForeColor = Color.Blue;
					}
					// A defective return sets its own return code.
					cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
				}
				else if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
				{
					// Any other type imports the plain saved file when it exists, without asking.
					ImportJSon(streReturnFile);
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = Color.Red;
				}
				else
				{
					// With no saved file only the label changes; the form keeps its current data.
					lblFillFrom.Text = "Fill from Computation";
					lblFillFrom.ForeColor = Color.Blue;
				}
			}
		}

		private void picValidateJson_Click(object sender, EventArgs e)
		{
			// Starts the JSON validator with form code 4U and an empty path.
			new JsonValidationSW().ITRSelection("4U", "");
		}
    }
}
