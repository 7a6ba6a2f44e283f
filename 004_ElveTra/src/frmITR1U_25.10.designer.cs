using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using System.IO;
using System.Windows.Forms;
using System.Runtime.CompilerServices;

namespace ElveTra
{
	public partial class frmITR1U_25 : System.Windows.Forms.Form
    {
		#region CheckJsonFileForValidation
		private void CheckJsonFileForValidation(short intButton)
        {
			string strError;
            const int COMPNATURE = 0;
            int intRow = default;
            bool blnErrorFile = true;
            sprValidation_Sheet1.RowCount = 0;
            sprValidation_Sheet1.RowCount = 50;
            sprValidation_Sheet1.ColumnCount = 2;
            double dblTot = 0.0;
            if (cboNewTaxRegime.Text == "Yes" & cboNewregmOUT.Text == "Yes")
            {
                strError = "PERSONAL INFORMATION : If Selected opted New Tax regime 'YES' then select Opted out New Tax Regime 'No' ";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboNewTaxRegime";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (txtITRUAdhaarNo.Text != "" && Strings.Len(txtITRUAdhaarNo.Text) != 12)
            {
                strError = "ITR-U Gen: Personal Information  --  please enter the 12 digit valid Aadhar No.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 9;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtITRUAdhaarNo";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboITRUTaxReturn.Text == "")
            {
                strError = "ITR-U Gen: Please select Option in  Sr.No.11. Are you filing the updated return during the period.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 9;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboITRUTaxReturn";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboITRUAssyr.Text == "No" & Conversion.Val(txtITRUtotInconLastValidRet.Text) > 0.0)
            {
                strError = "PartB-ATI: If ITR-U Gen Sr.No 5 is No then ITR-U Part-B ATI 1B should be zero.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 9;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboITRUAssyr";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (sprITRUReasons_Sheet1.NonEmptyRowCount == 0)
            {
                strError = "ITR-U Gen: If ITR-U Gen Sr.No 10 please select item from List.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 9;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprITRUReasons";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboITRUpdatingInc.Text == "")
            {
                strError = "ITR-U Gen: Please select Option in  Sr.No.9.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 9;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboITRUpdatingInc";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            var loopTo = (short)(sprITRUReasons_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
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
            if (Conversion.Val(txtITRUAmtPayable.Text) != Conversion.Val(txtTaxPayable.Text))
            {
                strError = "ITR-U PartB-ATI: SrNo 3 Amount Payable Rs." + txtITRUAmtPayable.Text + " Should be same as Part-B TI Tax Payable Rs. " + txtTaxPayable.Text;
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 10;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtITRUAmtPayable";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (Conversion.Val(txtITRUTaxDue.Text) > 0.0)
            {
                strError = "ITR-U PartB ATI:Tax determined as payable in the return has not been paid.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 10;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtITRUTaxDue";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (!cboReturnCode.Text.StartsWith("21"))
            {
                strError = "Please select return filing code 21-139(8A) for Updated Return.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnCode";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboReturnCode.Text.StartsWith("21") & cboNewTaxRegime.Text == "No")
            {
                strError = "Old Tax Regime not applicable if Return filing after due date.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnCode";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
            if (Conversion.Val(txtHpInterest.Text) > 0.0 && Conversion.Val(txttotHPInt.Text) == 0.0)
            {
                strError = "Income Details(HP)-Please Fill Interest on Borrow Capital Detail.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprHPInterest";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
                strError = "Income Details(HRA Calculation)-Please check HRA Calculation to claim HRA u/s 10(13A)";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprHPInterest";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (Conversion.Val(txtHouseIncome.Text) < -200000.0)
            {
                strError = "Income Details(HP)-House propery income should not be less than minimum value of -200000.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprHPInterest";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            var loopTo3 = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo3; i++)
            {
                if (sprDeduction_Sheet1.Cells[i, 0].Text == "80DDB" && Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value)) > 0.0 && sprDeduction_Sheet1.Cells[i, 4].Text == "")
                {
                    strError = "Deduction Details-Please select Disease Name at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (sprDeduction_Sheet1.Cells[i, 0].Text == "80CCD1B" && Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value)) > 0.0 && !Versioned.IsNumeric(sprDeduction_Sheet1.Cells[i, 3].Text) && sprDeduction_Sheet1.Cells[i, 3].Text.Length != 12)
                {
                    strError = "Deduction Details-Please enter 12 digit PRAN No in other info at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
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
            if (cboEmployerCategory.Text == "Not Applicable : NA" & Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) > 0.0)
            {
                strError = "Nature of Employement Not Applicable-NA not for Salary Income ";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (Conversion.Val(txtTotalIncome.Text) > 5000000.0)
            {
                strError = "Assessee's total income should not be greater than Rs 5000000/- for filing ITR-1 ";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtTotalIncome";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
                if (spr80GGC_Sheet1.Cells[i, 6].Text == "" | Strings.Mid(spr80GGC_Sheet1.Cells[i, 6].Text, 5, 1) != "0")
                {
                    strError = "Schedule 80GGC:Please enter the valid 11 digit IFSC code at row no." + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GGC";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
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
                    if (spr80DD_Sheet1.Cells[i, 3].Text == "" | !(Strings.Len(spr80DD_Sheet1.Cells[i, 3].Text) == 10))
                    {
                        strError = "Schedule 80DD:Please enter the valid PAN No at row no." + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 7;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80DD";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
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
            if (dtAssesseeInfo.Rows[0]["AssDirector"].ToString() != "No")
            {
                TPITRMod1.ShowMessage("\'This ITR is not Applicable for an Assessee either Director in a company or has invested in unlisted equity shares.\'" + Constants.vbCrLf + " For Update, please Go to Assessee Index (Main Screen) and click on 'Update All Assessee' link after that select Yes/No in last column.");
            }
            if (cboNewTaxRegime.Text == "")
            {
                strError = "PERSONAL INFORMATION : Please select Are you opting for new tax regime u/s 115BAC.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboNewTaxRegime";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
            if (cboNewTaxRegime.Text == "Yes" & (spr80GA_Sheet1.NonEmptyRowCount > 0 | spr80GB_Sheet1.NonEmptyRowCount > 0 | spr80GC_Sheet1.NonEmptyRowCount > 0 | spr80GD_Sheet1.NonEmptyRowCount > 0 | spr80GGA_Sheet1.NonEmptyRowCount > 0 | spr80U_Sheet1.NonEmptyRowCount > 0 | spr80DD_Sheet1.NonEmptyRowCount > 0 | spr80GGC_Sheet1.NonEmptyRowCount > 0))
            {
                strError = "In case of New Tax Regime Schedule 80G /80GGA/80DD/80U/80GGC Not applicable.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (dtAssesseeInfo.Rows[0]["ResidentialStatus"].ToString() != "Resident")
            {
                strError = "PERSONAL INFORMATION : ITR applicable only for Resident.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtLastName";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
            if (txtLastName.Text == string.Empty | Strings.Len(txtLastName.Text) > 75)
            {
                strError = "PERSONAL INFORMATION : Last Name or Surname should not be blank or Upto 75 Character only.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtLastName";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
                    txtEmail.BackColor = System.Drawing.Color.White;
                }
            }
            if (!Information.IsDate(mskDOB.Text))
            {
                strError = "Part A Personal Information  --  Date of Birth should be valid date";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "mskDOB";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboEmployerCategory.Text == string.Empty)
            {
                strError = "Part A Personal Information  --  Employer Category should not be Blank";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboEmployerCategory.Text == "Not Applicable : NA" & Conversion.Val(txtSal16iiiDed.Text) > 0.0)
            {
                strError = "Professional Tax not Applicable for Employer Category 'NA'.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboEmployerCategory";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
            if (cboReturnType.Text == "Original" & cboReturnCode.Text == "17-Revised u/s 139(5)")
            {
                strError = "Part A Personal Information -- Return type in Income Details cannot be original if return filed under section 139(5)";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnType";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboSevenProvo.Text == "")
            {
                strError = "General Info - Are you filing return of income under Seventh proviso to section 139(1) but otherwise not required to furnish return of income?";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboSevenProvo";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
                if (cboTravelExpenses.Text == "Yes" & Conversion.Val(txtTravelExpenses.Text) < 200000.0)
                {
                    strError = "General Info - travel to a foreign country exceeding Rs. 2 Lakh.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboTravelExpenses";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (cboElectric.Text == "Yes" & Conversion.Val(txtElectric.Text) < 100000.0)
                {
                    strError = "General Info - consumption of electricity during the previous year exceeding Rs. 1 Lakh";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtElectric";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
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
                strError = "Salary Detail: New regime Standard deduction upto 75 thousand only.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtSal16iaDed";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
            dblTot = 0.0;
            var loopTo13 = (short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo13; i++)
            {
                dblTot = dblTot + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalAllowance_Sheet1.Cells[i, 2].Value));
                if (sprSalAllowance_Sheet1.Cells[i, 0].Text == "")
                {
                    strError = "Salary Detail: Select item from list in salary allowances in row no. " + Conversions.ToString(i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprSalAllowance";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            if (Conversion.Val(txtSalAllow.Text) != dblTot)
            {
                strError = "Salary Detail: Salary allowances total Should be same as Total column.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprSalAllowance";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (Conversion.Val(txtSal16iiDed.Text) > 0.0 & cboEmployerCategory.Text == "Others : OTH")
            {
                strError = "Salary Detail: Deduction claimed under section 16 cannot be more than Rs.5000 in case of assessee is not a government or a PSU employee.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtSal16iiDed";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboEmployerCategory.Text.Contains("Pensioners") & Conversion.Val(txtSal16iiiDed.Text) > 0.0)
            {
                strError = "Salary Detail: Professional tax u/s 16(iii) will not be allowed for Pensioners";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtSalDed";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (Conversion.Val(txtHPMuncipal.Text) > 0.0 & Conversion.Val(txtHPRent.Text) == 0.0)
            {
                strError = "House Property: Gross rent received/ receivable/ letable value is zero or null and assessee is claiming municipal tax.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtHPMuncipal";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (Conversion.Val(txtHPRent.Text) == 0.0 & cboHPType.Text == "Let Out")
            {
                strError = "House Property: If house property type let out then annual lettable value should be greater than.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtHPRent";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (Conversion.Val(txtHouseIncome.Text) < -200000.0 & cboHPType.Text != "Let Out")
            {
                strError = "House Property is Self occupied,loss from HP is more then 2 lakhs.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtHouseIncome";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboHPType.SelectedIndex != 0 & (!(Conversion.Val(txtHPRent.Text) == 0.0) | !(Conversion.Val(txtHPMuncipal.Text) == 0.0)))
            {
                strError = "If Rent receive or muncipal tax paid then select House Property is let out. ";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboHPType";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (cboHPType.Text == "" & (!(Conversion.Val(txtHPRent.Text) == 0.0) | !(Conversion.Val(txtHPAnnu.Text) == 0.0) | !(Conversion.Val(txtHpInterest.Text) == 0.0)))
            {
                strError = " Please select type of House Property.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboHPType";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (Conversion.Val(txtSalNotified89A.Text) < Conversion.Val(txtIncreliefus89A.Text))
            {
                strError = "Salary : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtIncreliefus89A";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
                if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "NOT89A", false))
                {
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value)) < Conversion.Val(txtIncreliefus89AOS.Text))
                    {
                        strError = "Other Sources : Relief u/s 89A cannot be claimed more than amount entered at Income from retirement benefit account maintained in a notified country u/s 89A.";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtIncreliefus89AOS";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[1, 5].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value)) - Conversion.Val(txtIncreliefus89AOS.Text))
                    {
                        strError = "Other Sources : retirement benefit in Other Sources should be equal to sum of 'Quarterly breakup of retirement benefit'";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprOS";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
                if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[i, 0].Value, "DIV", false) && Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 1].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSAccruDtls_Sheet1.Cells[0, 5].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[i, 2].Value)))
                {
                    strError = "Other Sources : Dividend income in Other Sources should be equal to sum of 'Quarterly breakup of Dividend Income'";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprOS";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            if (Conversion.Val(txtOtherIncome.Text) != dblTot - Conversion.Val(txtDed57iia.Text))
            {
                strError = "Other Sources : Total should be same as sheet total.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprOS";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            dblTot = 0;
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
                var loopTo15 = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0; i <= loopTo15; i++)
                {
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
                        strError = "Please Provide valid 11 digit IFSC code in Bank Detail Row No. " + Conversions.ToString(i + 1);
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 3;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprSchBA";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    else if (Strings.Len(sprSchBA_Sheet1.Cells[i, 0].Text) != 11)
                    {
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
            if (!blnNewTaxRegime && Conversion.Val(txtGrossTotalIncome.Text) != Conversion.Val(txtSalIncome.Text) + Conversion.Val(txtHouseIncome.Text) + Conversion.Val(txtOtherIncome.Text))
            {
                strError = "Gross Total Income is not equal to the Total of Incomes from Salary, House Property & Other Sources.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtGrossTotalIncome";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (Conversion.Val(txtTDSPaid.Text) != Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text))
            {
                strError = "Total TDS Paid should be equal to Schedule TDS.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtTDSPaid";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
            dblTot = 0.0;
            int I = sprTDS16AB_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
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
            if (dblTot != Conversion.Val(txtTotTaxDeductedFrmSal.Text))
            {
                strError = "Schedule TDS1: Salary TDS should be same as Sheet total.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16AB";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            dblTot = 0.0;
            I = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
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
                    strError = "TDS-Row(" + (i + 1) + ")  --  Enter Financial Year in which TDS deducted.Default is." + (Conversion.Val(Strings.Left(TPITRMod1.strAY, 4)) - 1.0);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 2].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 4].Value)))
                {
                    strError = "TDS-Row(" + (i + 1) + ")  --  Amount which is subject to tax deduction should not be less than the amount of the deduction";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 4].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS16A_Sheet1.Cells[i, 5].Value)))
                {
                    strError = "Schedule TDS2: Total Tax Deducted and Claimed for this year should be same in Row No." + (i + 1);
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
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
            if (dblTot != Conversion.Val(txtTotAmtClaimed.Text))
            {
                strError = "Schedule TDS2: TDS should be same as Sheet total.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            dblTot = 0.0;
            I = sprTDS26QC_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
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
            if (dblTot != Conversion.Val(txtTDS26QC.Text))
            {
                strError = "Schedule TDS3: TDS should be same as Sheet total.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTDS16A";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            I = sprTCS_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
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
                if (sprTCS_Sheet1.Cells[i, 3].Text == string.Empty)
                {
                    strError = "TCS-Row(" + (i + 1) + ")  --  Tax Collected Year in YYYY format (4 character og Financial Year)";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTCS";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
            dblTot = 0.0;
            I = sprTxPayment_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= I; i++)
            {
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

                if (Information.IsDate(sprTxPayment_Sheet1.Cells[i, 2].Text))
                {
                    if (sprTxPayment_Sheet1.Cells[i, 0].Text == "Advance Tax" & DateTime.Compare(Conversions.ToDate(sprTxPayment_Sheet1.Cells[i, 2].Text.ToString()), Conversions.ToDate("31/03/2025")) > 0)
                    {
                        strError = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(i + 1) + " of Tax Paid.Adv Tax date of deposit should be between 01/04/2024 and 31/03/2025.";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTxPayment";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                    if (sprTxPayment_Sheet1.Cells[i, 0].Text == "SA Tax" & DateTime.Compare(Conversions.ToDate(sprTxPayment_Sheet1.Cells[i, 2].Text.ToString()), Conversions.ToDate("31/03/2025")) < 0)
                    {
                        strError = "TAX PAYMENT :Please give the correct date of deposit in Row No. " + Conversions.ToString(i + 1) + " of Tax Paid. SA Tax date of deposit should be after 31/03/2025 for A.Y 2025-26";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTxPayment";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }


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
            if (Conversion.Val(txtTotAdvTxAmt.Text) != dblTot)
            {
                strError = "Tax Payments- Sheet total should be same as total.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 4;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprTxPayment";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
                if (Operators.ConditionalCompareObjectGreater(spr80GA_Sheet1.Cells[i, 7].Value, 2000, false))
                {
                    strError = "If Donation in cash is more than Rs.2000,80GA Deduction is not allowed.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                if (txtVerificationPAN.Text == spr80GA_Sheet1.Cells[i, 5].Text)
                {
                    strError = "80G-100% deduction without qualifying limit Row(" + (i + 1) + ") -- Donee PAN should not be same as Assessee PAN";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GA";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
            }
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
            if (Conversion.Val(txtTotalCashDonat80G.Text) > 2000.0)
            {
                strError = "Deduction u/s 80G is not allowed for donation made in cash above Rs. 2,000/-.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GD";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            if (Conversion.Val(txt80GGACash.Text) > 2000.0)
            {
                strError = "Deduction u/s 80GGA is not allowed for donation made in cash above Rs. 2,000/-.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 6;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "spr80GGA";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
            var flag80TTX = default(short);
            double dblInterestOS = 0.0;
            dblTot = 0.0;
            var loopTo17 = (short)(sprOS_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo17; i++)
            {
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
            var loopTo18 = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo18; i++)
            {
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
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) > Conversion.Val(txtEligibleAmountOfDedn.Text))
                    {
                        strError = "Schedule 80D : Deduction 80D Amount in Chalp-VIA and Schedule 80D is not matching. Please check whether you have given 80D Details or not";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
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
                            strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 10% for Others.";
                            sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                            sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                            WriteErrorFile(intRow, strError);
                            intRow = intRow + 1;
                        }
                    }
                    else if (Conversion.Val(txtSalNet.Text) * 0.14 + 10.0 < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)))
                    {
                        strError = "Deduction under chapter VI A : Section 80CCDEmployer Allow upto 14% of salary for Central Govt Employer and 14% for Others.";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }
                else if (sprDeduction_Sheet1.Cells[i, 0].Text == "80CCG" & Conversion.Val(txtGrossTotalIncome.Text) > 1200000.0)
                {
                    strError = "Assessee cannot claim deduction u/s 80CCG, If assessee's Gross total income is more than Rs. 1200000/- ";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                else if (sprDeduction_Sheet1.Cells[i, 0].Text == "80TTA" & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) > 0.0 & dblTot == 0.0)
                {
                    strError = "Deduction under chapter VI A : Deduction u/s 80TTA is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                else if (sprDeduction_Sheet1.Cells[i, 0].Text == "80TTB" & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) > dblInterestOS)
                {
                    strError = "Deduction under chapter VI A : Deduction u/s 80TTB is claimed by the assessee who doesn't have income under the head other sources.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }
                else if (sprDeduction_Sheet1.Cells[i, 0].Text == "80TTA" & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) > 0.0)
                {
                    flag80TTX = (short)(flag80TTX + 1);
                }
                else if (sprDeduction_Sheet1.Cells[i, 0].Text == "80TTB" & Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)) > 0.0)
                {
                    flag80TTX = (short)(flag80TTX + 1);
                }
            }
            if (flag80TTX >= 2)
            {
                strError = "Chapter VIA : Either 80TTA or 80TTB applicable (Deduction u/s 80TTB  for Senior Citizen taxpayer and Ressident).";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprDeduction";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
            if (Conversion.Val(txtTotalIncome.Text) == 0.0 & Conversion.Val(txtTaxPayableIncome.Text) > 0.0)
            {
                strError = "Tax computation has been disclosed but Gross Total Income is nil.";
                sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 1;
                sprValidation_Sheet1.Cells[intRow, 1].Tag = "txtTotalIncome";
                WriteErrorFile(intRow, strError);
                intRow = intRow + 1;
            }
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
                if (Operators.ConditionalCompareObjectEqual(sprExemptIncome_Sheet1.Cells[i, 0].Text, "", false))
                {
                    strError = "Exempt Income: Select Nature of Income in Exempt income";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }

                if (Conversions.ToBoolean(RuntimeHelpers.GetObjectValue(Operators.AndObject(Operators.ConditionalCompareObjectEqual(sprExemptIncome_Sheet1.Cells[i, 0].Value, "AGRI", false), Operators.ConditionalCompareObjectGreater(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[i, 2].Value)), 5001d, false)))))
                {
                    strError = "Exempt Income: If Agricultural income is more than Rs. 5000/-, use ITR-2";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }

                if (Conversions.ToBoolean(RuntimeHelpers.GetObjectValue(Operators.AndObject(Operators.ConditionalCompareObjectEqual(sprExemptIncome_Sheet1.Cells[i, 0].Value, "10(34)", false), Operators.ConditionalCompareObjectGreater(Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[i, 2].Value)), 1000001d, false)))))
                {
                    strError = "Exempt Income: Dividend Income u/s 10(34) shown as exempt cannot be more than Rs.1000000/- and cannot be selected more than one time.";
                    sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE + 2;
                    sprValidation_Sheet1.Cells[intRow, 1].Tag = "sprExemptIncome";
                    WriteErrorFile(intRow, strError);
                    intRow = intRow + 1;
                }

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
            if (cboNewTaxRegime.Text == "Yes")
            {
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
                    if (Conversions.ToBoolean(RuntimeHelpers.GetObjectValue(Operators.AndObject(Operators.ConditionalCompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(14)(ii)(115BAC)", false), Operators.ConditionalCompareObjectGreater(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalAllowance_Sheet1.Cells[i, 2].Value)), 38400d, false)))))
                    {
                        strError = "If opted New Tax Regime then Exempt allowance under Section 10(14)(ii) - Transport allowance granted to certain physically handicapped assessee should not exceed Rs 38,400.";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnCode";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }

                    if (Conversions.ToBoolean(RuntimeHelpers.GetObjectValue(Operators.OrObject(Operators.OrObject(Operators.OrObject(Operators.ConditionalCompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(5)", false), Operators.ConditionalCompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(13A)", false)), Operators.ConditionalCompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(14)(i)", false)), Operators.ConditionalCompareObjectEqual(sprSalAllowance_Sheet1.Cells[i, 0].Value, "10(14)(ii)", false)))))
                    {
                        strError = "If opted New Tax Regime then exemption u/s 10(5) / 10(13A) / 10(14)(i) / 10(14)(ii) not allowable.";
                        sprValidation_Sheet1.Cells[intRow, 0].Tag = COMPNATURE;
                        sprValidation_Sheet1.Cells[intRow, 1].Tag = "cboReturnCode";
                        WriteErrorFile(intRow, strError);
                        intRow = intRow + 1;
                    }
                }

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

            if (sprValidation_Sheet1.NonEmptyRowCount > 0)
            {
                blnErrorFile = false;
            }
            if (blnErrorFile & intButton == 0)
            {
                Interaction.MsgBox("Data Validation Successfully.", MsgBoxStyle.OkOnly);
                ComputationDetails();
                return;
            }
            if (!blnErrorFile & intButton == 1)
            {
                Interaction.MsgBox("Json file Generated in " + filePath + " but Error found During Validation.", MsgBoxStyle.Critical);
                ITRTab.SelectTab(11);
                return;
            }
            if (blnErrorFile & intButton == 1)
            {
                MessageBox.Show("Json file Generated Successfully", "GalreRen IT A.Y. " + TPITRMod1.strAY);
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
                if (!blnNonAck)
                {
                    PicNonEReturnAckno_Click(null, null);
                    bw.RunWorkerAsync();
                    return;
                }
            }
            else
            {
                ITRTab.SelectTab(11);
            }
        }
        #endregion
	}
}
