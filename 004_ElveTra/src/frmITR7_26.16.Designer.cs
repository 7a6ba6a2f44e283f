using System;
using System.Collections;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;
using ElveTra.My.Resources;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {
        private MultiColumnComboBoxCellType mcbBusinessCode;

        private short intM;

        private bool blnNonAck;

        public frmITR7_26()
        {
            FormClosing += new FormClosingEventHandler(frmITR7_FormClosing);
            KeyDown += new KeyEventHandler(frmITR7_KeyDown);
            Load += new EventHandler(frmITR7_Load);
            mcbBusinessCode = new MultiColumnComboBoxCellType();
            dtTaxDetails = new DataTable();
            dtAssesseeInfo = new DataTable();
            intM = 0;
            blnNonAck = false;
            dtER_Expenses = new DataTable();
            dtER_OthInc = new DataTable();
            dtEC_CapitalExp = new DataTable();
            dtEC_OthInc = new DataTable();
            dtAI_OthInc = new DataTable();
            dtBS_OthRes = new DataTable();
            dtSTCG_LandDed = new DataTable();
            dtSTCG_Land = new DataTable();
            dtSTCG_2a = new DataTable();
            dtLTCG_2a = new DataTable();
            dtLTCG_10dDed = new DataTable();
            dtLTCG_2dDed = new DataTable();
            dtLTCG_DeemedInc = new DataTable();
            dtLTCG_Improve = new DataTable();
            dtLTCG_Land = new DataTable();
            dtLTCG_LandDed = new DataTable();
            dtSTCG_6FDed = new DataTable();
            dtSTCG_DeemedCG = new DataTable();
            dtBP_IncCredited = new DataTable();
            dtBP_Exempt = new DataTable();
            dtBP_Expendebited = new DataTable();
            ArrPartBT1AppItem = new ArrayList();
            InitializeComponent();
        }

        private void CheckMistakeinITR()
        {
            string Msg = "";
            if (Conversion.Val(txtTotalContriFund.Text) == 0.0)
            {
                Msg += "\r\nIt is mandatory to Fill Schedule VC (Voluntary Contributions ) \r\n";
            }
            if (Operators.CompareString(cboReturnType.Text, "Original", TextCompare: false) == 0 & cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtInt234F.Text) == 0.0)
            {
                Msg += " * Return Filed after due date and Fee u/s 234F is not paid.\r\n";
            }
            if (Operators.CompareString(cboReturnType.Text, "Original", TextCompare: false) == 0 & cboReturnCode.Text.StartsWith("12-") && Conversion.Val(txtInt234I.Text) == 0.0)
            {
                Msg += " * Return Filed after due date and Fee u/s 234I is not paid.\r\n";
            }
            Msg += " Avoid common mistakes mention below if available otherwise skip those.- \r\n\r\n";
            string switchExpr1 = cboReturnFurnished.Text;
            switch (switchExpr1)
            {
                case "139-4A":
                {
                    if (Operators.CompareString(cboSecExemptionClaimed.Text, "11:Section 11", TextCompare: false) != 0)
                    {
                        Msg += " #. If Return Furnished u/s 139-4A then exemption claimed u/s 11 Applicable.\r\n";
                    }
                    bool blnReg = false;
                    int loopTo = sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1;
                    for (int i = 0; i <= loopTo; i++)
                    {
                        if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Text, "12A/12AA", TextCompare: false) == 0)
                        {
                            blnReg = true;
                        }
                    }
                    if (!blnReg)
                    {
                        Msg += "#. Registration or Approval is required u/s 12/12AA and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                    }
                    if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotalContriFund.Text) == 0.0)
                    {
                        Msg += "#. Offer the contribution and income in schedule VC and AI.\r\n";
                    }
                    Msg += "#. If Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                    Msg += "#. If Audit report is required to furnish Form 10B Along with return of income within the due date.";
                    break;
                }
                case "139-4B":
                {
                    if (Operators.CompareString(cboSecExemptionClaimed.Text, "13A:Section 13A", TextCompare: false) == 0)
                    {
                        if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                        {
                            Msg += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                        }
                        Msg += "#. Offer the contribution or income in schedule VC, HP, CG and OS.";
                        if (Conversion.Val(txtIncChrgbleUS13A.Text) == 0.0)
                        {
                            Msg += "#. If Assessee claiming exemption u/s 13A is required to fill the amount of exemption in point 12a of schedule part BTI..";
                        }
                        Msg += "#. If Business income is not eligible for exemption so assessee is required to offer the income in schedule BP";
                    }
                    else if (Operators.CompareString(cboSecExemptionClaimed.Text, "13B:Section 13B", TextCompare: false) == 0)
                    {
                        if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                        {
                            Msg += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                        }
                        Msg += "#. Offer the contribution in schedule VC and claim exemption in point 12b of schedule part BTI.";
                        if (Conversion.Val(txtIncChrgbleUS13A.Text) == 0.0)
                        {
                            Msg += "#. Assessee claiming exemption u/s 13A is required to fill the amount of exemption in point 12a of schedule part BTI..";
                        }
                        Msg += "#. If Business income is not eligible for exemption so assessee is required to offer the income in schedule BP";
                        Msg += "#. Audit report is required to furnish Form 10BC to the Jurisdictional Commissioner within the due date.";
                    }
                    break;
                }
                case "139-4C":
                {
                    bool intrReg = false;
                    switch (cboSecExemptionClaimed.Text)
                    {
                        case "23CIV:Section 10(23C)(iv)":
                        case "23CV:Section 10(23C)(v)":
                        case "23CVI:Section 10(23C)(vi)":
                        case "23CVIA:Section 10(23C)(via)":
                        {
                            if (Operators.CompareString(cboSecExemptionClaimed.Text, "23CIV:Section 10(23C)(iv)", TextCompare: false) == 0)
                            {
                                int loopTo2 = sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1;
                                for (int c = 0; c <= loopTo2; c++)
                                {
                                    if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[c, 0].Text, "10(23C)(iv)", TextCompare: false) == 0)
                                    {
                                        intrReg = true;
                                    }
                                }
                                if (!intrReg)
                                {
                                    Msg += "#. Registration or Approval is required u/s 10(23C)(iv) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                }
                            }
                            if (Operators.CompareString(cboSecExemptionClaimed.Text, "23CV:Section 10(23C)(v)", TextCompare: false) == 0)
                            {
                                int loopTo3 = sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1;
                                for (int c = 0; c <= loopTo3; c++)
                                {
                                    if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[c, 0].Text, "10(23C)(v)", TextCompare: false) == 0)
                                    {
                                        intrReg = true;
                                    }
                                }
                                if (!intrReg)
                                {
                                    Msg += "#. Registration or Approval is required u/s 10(23C)(v) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                }
                            }
                            if (Operators.CompareString(cboSecExemptionClaimed.Text, "23CVI:Section 10(23C)(vi)", TextCompare: false) == 0)
                            {
                                int loopTo4 = sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1;
                                for (int c = 0; c <= loopTo4; c++)
                                {
                                    if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[c, 0].Text, "10(23C)(vi)", TextCompare: false) == 0)
                                    {
                                        intrReg = true;
                                    }
                                }
                                if (!intrReg)
                                {
                                    Msg += "#. Registration or Approval is required u/s 10(23C)(vi) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                }
                            }
                            if (Operators.CompareString(cboSecExemptionClaimed.Text, "23CVIA:Section 10(23C)(via)", TextCompare: false) == 0)
                            {
                                int loopTo5 = sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1;
                                for (int c = 0; c <= loopTo5; c++)
                                {
                                    if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[c, 0].Text, "10(23C)(via)", TextCompare: false) == 0)
                                    {
                                        intrReg = true;
                                    }
                                }
                                if (!intrReg)
                                {
                                    Msg += "#. Registration or Approval is required u/s 10(23C)(via)) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                                }
                            }
                            if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotalContriFund.Text) == 0.0)
                            {
                                Msg += "#. Offer the contribution and income in schedule VC and AI.\r\n";
                            }
                            Msg += "#. Amount applied for charitable purpose is required to fill schedule ER, EC.\r\n";
                            Msg += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                            Msg += "#. Audit report is required to furnish Form 10BB Along with return of income within the due date.";
                            break;
                        }
                        case "23CIIIAB:Section 10(23C)(iiiab)":
                        case "23CIIIAC:Section 10(23C)(iiiac)":
                        {
                            if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                            {
                                Msg += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                            }
                            if (Conversion.Val(txtSchAITotal.Text) == 0.0 | sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
                            {
                                Msg += "#. Offer the contribution and income in schedule VC and IE-3.\r\n";
                            }
                            bool blnExempt = false;
                            int loopTo6 = sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1;
                            for (int ts = 0; ts <= loopTo6; ts++)
                            {
                                if (Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[ts, 0].Text, "10(23C)(iiiac)", TextCompare: false) == 0 | Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[ts, 0].Text, "10(23C)(iiiab)", TextCompare: false) == 0)
                                {
                                    blnExempt = true;
                                }
                            }
                            if (!blnExempt)
                            {
                                Msg = Msg + "#. Assessee claiming exemption u/s " + cboSecExemptionClaimed.Text + " is required to fill the amount of exemption in point 9 of schedule part BTI..\r\n";
                            }
                            if (sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
                            {
                                Msg += "#. Gross receipts to be filled in Schedule IE-3.\r\n";
                            }
                            if (Conversion.Val(txtGrantsReceivedFormGovt.Text) == 0.0 & sprSchduleIE3_Sheet1.NonEmptyRowCount == 0)
                            {
                                Msg += "#. Grants received from Government to be filled in Schedule VC and in Schedule IE-3.\r\n";
                            }
                            Msg += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                            break;
                        }
                        case "23CIIIAD:Section 10(23C)(iiiad)":
                        case "23CIIIAE:Section 10(23C)(iiiae)":
                        {
                            if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                            {
                                Msg += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                            }
                            if (Conversion.Val(txtSchAITotal.Text) == 0.0 | sprSchduleIE4_Sheet1.NonEmptyRowCount == 0)
                            {
                                Msg += "#. Offer the contribution and income in schedule VC and IE-4.\r\n";
                            }
                            double AnnualReceipts = 0.0;
                            int loopTo7 = sprSchduleIE4_Sheet1.NonEmptyRowCount - 1;
                            for (int z = 0; z <= loopTo7; z++)
                            {
                                var switchExpr2 = Conversion.Val(sprSchduleIE4_Sheet1.Cells[z, 8].Value);
                                switch (switchExpr2)
                                {
                                    case 0.0:
                                    {
                                        Msg += "#. Gross receipts to be filled in Schedule IE-4.\r\n";
                                        break;
                                    }
                                    default:
                                    {
                                        AnnualReceipts += Conversion.Val(sprSchduleIE4_Sheet1.Cells[z, 8].Value);
                                        break;
                                    }
                                }
                            }
                            if (AnnualReceipts > 10000001.0)
                            {
                                Msg += "#. Assessee having a gross receipts is more than 1 crore then institution is not eligible to claim exemption u/s 10(23C) (iiiad)/(iiiae).\r\n";
                            }
                            int loopTo8 = sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1;
                            bool blnExempt = false;
                            for (int i = 0; i <= loopTo8; i++)
                            {
                                if (Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Text, "10(23C)(iiiac)", TextCompare: false) == 0 | Operators.CompareString(sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Text, "10(23C)(iiiab)", TextCompare: false) == 0)
                                {
                                    blnExempt = true;
                                }
                            }
                            if (!blnExempt)
                            {
                                Msg = Msg + "#. Assessee claiming exemption u/s " + cboSecExemptionClaimed.Text + " is required to fill the amount of exemption in point 9 of schedule part BTI..\r\n";
                            }
                            Msg += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                            break;
                        }
                        case "21:Section(10(21))":
                        case "22B:Section 10(22B)":
                        case "23B:Section 10(23B)":
                        case "23D:Section 10(23D)":
                        case "23DA:Section 10(23DA)":
                        case "23EC:Section 10(23EC)":
                        case "23ED:Section 10(23ED)":
                        case "23EE:Section 10(23EE)":
                        case "29A:Section 10(29A)":
                        case "26:Section(10(46))":
                        case "47:Section(10(47))":
                        {
                            if (sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount == 0)
                            {
                                Msg += "#. Registration or approval is required under any law other than Income Tax Act if applicable.\r\n";
                            }
                            if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                            {
                                Msg += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                            }
                            if (Conversion.Val(txtExmptIncomeUS1023C.Text) == 0.0 & Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                            {
                                Msg += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI\r\n";
                            }
                            Msg += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                            break;
                        }
                        case "23AAA:Section 10((23AAA)":
                        {
                            if (sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount == 0)
                            {
                                Msg += "#. Registration or Approval is required u/s 10(23AAA) and fill the details in Details of registration under Income Tax Act in Part A General.\r\n";
                            }
                            if (Conversion.Val(txtSchAITotal.Text) == 0.0 | Conversion.Val(txtTotRcptVoluntaryContr.Text) == 0.0 | Conversion.Val(txtAppIncTwrdsObjInstn.Text) == 0.0 | Conversion.Val(txtAccmltnOfInc.Text) == 0.0)
                            {
                                Msg += "#. Offer the contribution and income in schedule VC and IE-1.\r\n";
                            }
                            int loopTo9 = sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1;
                            for (int i = 0; i <= loopTo9; i++)
                            {
                                if (Operators.CompareString(sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Text, "10(23AAA)", TextCompare: false) == 0)
                                {
                                    Msg += "#. Enter the amount of exemption in point 8 of schedule part BTI.\r\n";
                                }
                            }
                            if (Conversion.Val(txtExmpIncomeUS1021.Text) == 0.0)
                            {
                                Msg += "#. Enter the amount of exemption in point 8 and 9 of schedule part BTI.\r\n";
                            }
                            Msg += "#. Any other taxable income is required to offer in schedule HP, BP, CG and OS.\r\n";
                            break;
                        }
                    }

                    if (Operators.CompareString(cboSecExemptionClaimed.Text, "", TextCompare: false) == 0)
                    {
                        Msg += " #. If Return Furnished u/s 139-4C then exemption claimed u/s 10 Applicable.\r\n";
                    }
                    break;
                }
            }

            MyProject.Forms.frmComputationDetails.lblOthMsg.Text = Msg;
        }

        private void WriteErrorFile(int IntRowNum, string strText)
        {
            if (sprValidation_Sheet1.RowCount >= 50)
            {
                SheetView sprSpread = sprValidation_Sheet1;
                SheetView sprSpread2 = sprSpread;
                sprSpread.RowCount = sprSpread2.RowCount + 1;
            }

            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }
    }
}
