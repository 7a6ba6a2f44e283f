using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.Pdf.Parsing;

namespace ElveTra
{
    [DesignerGenerated()]
    public partial class frmITR4_25 : System.Windows.Forms.Form
    {
        private void WordITRPreview()
        {
            this.Cursor = Cursors.WaitCursor;
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
                this.Cursor = Cursors.Default;
                return;
            }
            WordDocument doc = new WordDocument(Application.StartupPath + @"\Report\ITR4-25", FormatType.Docx);

            Syncfusion.DocIO.DLS.BookmarksNavigator navigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(doc);
            WCharacterFormat characterFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);

            characterFormat.Bold = true;
            characterFormat.FontSize = 9;
            characterFormat.FontName = "Times New Roman";

            string strAssesseeName = txtFirstName.Text;
            if (Operators.CompareString(txtMiddleName.Text, "", false) != 0)
                strAssesseeName = strAssesseeName + " " + txtMiddleName.Text;
            if (Operators.CompareString(txtLastName.Text, "", false) != 0)
                strAssesseeName = strAssesseeName + " " + txtLastName.Text;

            navigator.MoveToBookmark("FooterName");           
            navigator.InsertText(strAssesseeName + " " + TPITRMod1.strAY).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PIFirst");
            navigator.InsertText(txtFirstName.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PIMidd");
            navigator.InsertText(txtMiddleName.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PILast");
            navigator.InsertText(txtLastName.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PIPAN");
            navigator.InsertText(txtPAN.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PIDOB");
            navigator.InsertText(mskDOB.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PIFlat");
            navigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PIPremises");
            navigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PIRoad");
            navigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PIArea");
            navigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PICity");
            navigator.InsertText(txtCity.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PICountry");
            navigator.InsertText(cboCountry.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PIState");
            navigator.InsertText(cboState.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PIPIN");
            navigator.InsertText(txtPIN.Text).ApplyCharacterFormat(characterFormat);

            if (cboEmployerCategory.SelectedIndex == 0) 
            {
                navigator.MoveToBookmark("PIGovt");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 1)
            {
                navigator.MoveToBookmark("PISGovt");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 2)
            {
                navigator.MoveToBookmark("PIPSU");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 3)
            {
                navigator.MoveToBookmark("PIPensionersCG");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 4)
            {
                navigator.MoveToBookmark("PIPensionersSG");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 5)
            {
                navigator.MoveToBookmark("PIPensionersPSU");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 6)
            {
                navigator.MoveToBookmark("PIPensionersOTH");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 7)
            {
                navigator.MoveToBookmark("PIOther");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 8)
            {
                navigator.MoveToBookmark("PINA");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }

            if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
            {
                navigator.MoveToBookmark("incomeunder139Yes");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else if (Operators.CompareString(cboSevenProvo.Text, "No", false) == 0)
            {
                navigator.MoveToBookmark("incomeunder139No");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }

            if (Operators.CompareString(cboDiposited1Crore.Text, "Yes", false) == 0)
            {
                navigator.MoveToBookmark("exceed1croreYes");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("amount1");
                navigator.InsertText(txtDiposited1Crore.Text).ApplyCharacterFormat(characterFormat);
            }
            else if (Operators.CompareString(cboDiposited1Crore.Text, "No", false) == 0)
            {
                navigator.MoveToBookmark("exceed1croreNo");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }

            if (Operators.CompareString(cboTravelExpenses.Text, "Yes", false) == 0)
            {
                navigator.MoveToBookmark("exceed2lakhsYes");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("amount2");
                navigator.InsertText(txtTravelExpenses.Text).ApplyCharacterFormat(characterFormat);
            }
            else if (Operators.CompareString(cboTravelExpenses.Text, "No", false) == 0)
            {
                navigator.MoveToBookmark("exceed2lakhsNo");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }

            if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0)
            {
                navigator.MoveToBookmark("exceed1lakhYes");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("amount3");
                navigator.InsertText(txtElectric.Text).ApplyCharacterFormat(characterFormat);
            }
            else if (Operators.CompareString(cboElectric.Text, "No", false) == 0)
            {
                navigator.MoveToBookmark("exceed1lakhNo");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }

            if (Operators.CompareString(cboAsseseeRepFlg.Text, "Yes", false) == 0)
            {
                navigator.MoveToBookmark("RepresentativeYes");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);

                navigator.MoveToBookmark("repName");
                navigator.InsertText(txtReprName.Text).ApplyCharacterFormat(characterFormat);

                navigator.MoveToBookmark("repCapacity");
                navigator.InsertText(cboRepCapacity.Text).ApplyCharacterFormat(characterFormat);

                navigator.MoveToBookmark("repAddress");
                navigator.InsertText(txtReprAddress.Text).ApplyCharacterFormat(characterFormat);

                navigator.MoveToBookmark("repPAN");
                navigator.InsertText(mskReprPAN.Text).ApplyCharacterFormat(characterFormat);
            }
            else if (Operators.CompareString(cboAsseseeRepFlg.Text, "No", false) == 0)
            {
                navigator.MoveToBookmark("RepresentativeNo");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }

            switch (cboSeniorCitizenFlag.Text)
            {
                case "Yes":
                    {
                        navigator.MoveToBookmark("Sch80D1Y");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }

                case "No":
                    {
                        navigator.MoveToBookmark("Sch80D1N");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }

                case "Not claiming for Self/ Family":
                    {
                        navigator.MoveToBookmark("Sch80D1NotClaim");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }
            }

            switch (cboParentsSeniorCitizenFlag.Text)
            {
                case "Yes":
                    {
                        navigator.MoveToBookmark("Sch80D2Y");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }

                case "No":
                    {
                        navigator.MoveToBookmark("Sch80D2N");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }

                case "Not claiming for Parents":
                    {
                        navigator.MoveToBookmark("Sch80D2NotClaim");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }
            }

            navigator.MoveToBookmark("Sch80D1a");
            navigator.InsertText(txtSelfAndFamily.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D1ai");
            navigator.InsertText(txtHealthInsPremSlfFam.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D1aii");
            navigator.InsertText(txtPrevHlthChckUpSlfFam.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D1b");
            navigator.InsertText(txtSelfAndFamilySeniorCitizen.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D1bi");
            navigator.InsertText(txtHlthInsPremSlfFamSrCtzn.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D1bii");
            navigator.InsertText(txtPrevHlthChckUpSlfFamSrCtzn.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D1biii");
            navigator.InsertText(txtMedicalExpSlfFamSrCtzn.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D2a");
            navigator.InsertText(txtParents.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D2ai");
            navigator.InsertText(txtHlthInsPremParents.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D2aii");
            navigator.InsertText(txtPrevHlthChckUpParents.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D2b");
            navigator.InsertText(txtParentsSeniorCitizen.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D2bi");
            navigator.InsertText(txtHlthInsPremParentsSrCtzn.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D2bii");
            navigator.InsertText(txtPrevHlthChckUpParentsSrCtzn.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D2biii");
            navigator.InsertText(txtMedicalExpParentsSrCtzn.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80D3");
            navigator.InsertText(txtEligibleAmountOfDedn.Text).ApplyCharacterFormat(characterFormat);

            if (cboStatus.SelectedIndex == 0)
            {
                navigator.MoveToBookmark("PII");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else if (cboStatus.SelectedIndex == 1)
            {
                navigator.MoveToBookmark("PIH");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else
            {
                navigator.MoveToBookmark("PIF");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }

            navigator.MoveToBookmark("PIEmail");
            navigator.InsertText(txtEmail.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PISTD");
            navigator.InsertText(txtSTDCode.Text).ApplyCharacterFormat(characterFormat);
            
            navigator.MoveToBookmark("PIPhone");
            navigator.InsertText(txtPhoneNo.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PIMob2");
            navigator.InsertText(txtMobileNo2.Text).ApplyCharacterFormat(characterFormat);

            switch (cboReturnCode.Text)
            {
                case "11-Before due date-139(1)":
                    {
                        navigator.MoveToBookmark("PIReturnField1");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }

                case "12-After due date-139(4)":
                    {
                        navigator.MoveToBookmark("PIReturnField2");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }

                case "13-In Response to Notice-u/s 142(1)":
                    {
                        navigator.MoveToBookmark("PIReturnField5");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }

                case "14-In Response to Notice-u/s 148":
                    {
                        navigator.MoveToBookmark("PIReturnField6");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }

                case "15-u/s 153A":
                    {
                        navigator.MoveToBookmark("PIReturnField9");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }

                case "16-Response to Notice-u/s 153A/153C":
                    {
                        navigator.MoveToBookmark("PIReturnField8");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }

                case "17-Revised Return-139(5)":
                    {
                        navigator.MoveToBookmark("PIReturnField3");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }

                case "18-Response to Notice-u/s 139(9)":
                    {
                        navigator.MoveToBookmark("PIReturnField4");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }

                case "20-u/s 119(2)(b)":
                    {
                        navigator.MoveToBookmark("PIReturnField7");
                        navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
                        break;
                    }
            }

            navigator.MoveToBookmark("PIReceiptNo");
            navigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("ITRDueDate");
            navigator.InsertText(cboITRDueDate.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("NewTaxRegimeAckNo");
            navigator.InsertText(mskForm10IEADate.Text + "  " + txtForm10IEAAckNo.Text).ApplyCharacterFormat(characterFormat);

            if (cbo1.SelectedIndex == 0)
            {
                navigator.MoveToBookmark("NewTaxRegimeYes1");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else
            {
                navigator.MoveToBookmark("NewTaxRegimeNo1");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }

            navigator.MoveToBookmark("NewTaxRegimeAckNo1");
            navigator.InsertText(mskForm10IEADate1.Text + "  " + txtForm10IEAAckNo1.Text).ApplyCharacterFormat(characterFormat);

            if (cbo2.SelectedIndex == 0)
            {
                navigator.MoveToBookmark("NewTaxRegimeYes2");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else
            {
                navigator.MoveToBookmark("NewTaxRegimeNo2");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }

            navigator.MoveToBookmark("NewTaxRegimeAckNo2");
            navigator.InsertText(mskForm10IEADate2.Text + "  " + txtForm10IEAAckNo2.Text).ApplyCharacterFormat(characterFormat);

            if (cbo3.SelectedIndex == 0)
            {
                navigator.MoveToBookmark("NewTaxRegimeYes3");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else
            {
                navigator.MoveToBookmark("NewTaxRegimeNo3");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }

            navigator.MoveToBookmark("NewTaxRegimeAckNo3");
            navigator.InsertText(mskForm10IEADate3.Text + "  " + txtForm10IEAAckNo3.Text).ApplyCharacterFormat(characterFormat);

            if (Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
            {
                navigator.MoveToBookmark("clauseiv7provisio139iYes");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else if (Operators.CompareString(cboclauseiv7provisio139i.Text, "No", false) == 0)
            {
                navigator.MoveToBookmark("clauseiv7provisio139iNo");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }

            navigator.MoveToBookmark("DateOfFilingOriReturn");
            navigator.InsertText(txtRetDate.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("DateOfResponse");
            navigator.InsertText(mskNoticeDate.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PIAadhaar");
            navigator.InsertText(Operators.CompareString(txtAadharNo.Text, "", false) != 0 ? txtAadharNo.Text : txtAadharId.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PartB1");
            navigator.InsertText(txtBusinessIncome.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("SalGross");
            navigator.InsertText(Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalPer.Text))).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("SalIncome");
            navigator.InsertText(txtSal.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("SalPer");
            navigator.InsertText(txtSalPer.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("SalProfit");
            navigator.InsertText(txtSalLieu.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("SalAllow");
            navigator.InsertText(txtSalAllow.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("IncomeClaimed89A");
            navigator.InsertText(txtIncreliefus89A.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("SalNet");
            navigator.InsertText(txtSalNet.Text).ApplyCharacterFormat(characterFormat);

            int i = 0;
            int Rows = sprSal89A_Sheet1.NonEmptyRowCount - 1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 1;
                IWTable iwTable = doc.Sections[0].Tables[3];
                iwTable.AddRow(true, true);
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprSal89A_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprSal89A_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
            }

            Rows = sprSalAllowance_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 1;
                IWTable iwTable = doc.Sections[0].Tables[4];
                iwTable.AddRow(true, true);
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
            }

            navigator.MoveToBookmark("SalDed16");
            navigator.InsertText(Conversions.ToString(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text))).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("SalStdDed");
            navigator.InsertText(txtSal16iaDed.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("incomeundercontry89N");
            navigator.InsertText(txtSalNotified89A.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("Incomeothercounty89A");
            navigator.InsertText(txtSalOthNotified89A.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("SalEW");
            navigator.InsertText(txtSal16iiDed.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("SalPT");
            navigator.InsertText(txtSal16iiiDed.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PartB2");
            navigator.InsertText(txtSalIncome.Text).ApplyCharacterFormat(characterFormat);

            if (cboHPType.SelectedIndex == 1)
            {
                navigator.MoveToBookmark("chkSelfOccupied");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else if (cboHPType.SelectedIndex == 0)
            {
                navigator.MoveToBookmark("chkLetOut");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }
            else if (cboHPType.SelectedIndex == 2)
            {
                navigator.MoveToBookmark("chkDeemedLetOut");
                navigator.InsertText("√").ApplyCharacterFormat(characterFormat);
            }

            navigator.MoveToBookmark("HPGross");
            navigator.InsertText(txtHPRent.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("HPLocal");
            navigator.InsertText(txtHPMuncipal.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("HPAnnual");
            navigator.InsertText(txtHPAnnu.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("HP30");
            navigator.InsertText(txtHP30.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("HPInterest");
            navigator.InsertText(txtHpInterest.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("HPArrears");
            navigator.InsertText(txtHPUnrealiseRent.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("PartB3");
            navigator.InsertText(txtHouseIncome.Text).ApplyCharacterFormat(characterFormat);

            i = 0;
            Rows = sprOS_Sheet1.NonEmptyRowCount - 1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 1;
                IWTable iwTable = doc.Sections[0].Tables[6];
                if ((row < (sprOS_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprOS_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprOS_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprOS_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
            }
            
            navigator.MoveToBookmark("PartB4");
            navigator.InsertText(txtOtherIncom.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Ded57iia");
            navigator.InsertText(txtDed57iia.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Ded89Aiia");
            navigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartB5");
            navigator.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(characterFormat);

            for (int row = 0; row <= (sprDeduction_Sheet1.NonEmptyRowCount - 1); row += 1)
            {
                if (Operators.CompareString(sprDeduction_Sheet1.Cells[row, 0].Text, "", false) != 0)
                {
                    string strPartC = "";
                    switch (sprDeduction_Sheet1.Cells[row, 0].Text)
                    {
                        case "80C":
                            strPartC = "PartC80C";
                            break;

                        case "80CCC":
                            strPartC = "PartC80CCC";
                            break;

                        case "80CCDEmployeeOrSE":
                            strPartC = "PartC80CCD1";
                            break;

                        case "80CCDEmployer":
                            strPartC = "PartC80CCD2";
                            break;

                        case "80CCD1B":
                            strPartC = "PartC80CCD1B";
                            break;

                        case "80D":
                            strPartC = "PartC80D";
                            break;

                        case "80CCG":
                            strPartC = "PartC80CCG";
                            break;

                        case "80DD":
                            strPartC = "PartC80DD";
                            break;

                        case "80DDB":
                            strPartC = "PartC80DDB";
                            break;

                        case "80E":
                            strPartC = "PartC80E";
                            break;

                        case "80EE":
                            strPartC = "PartC80EE";
                            break;

                        case "80G":
                            strPartC = "PartC80G";
                            break;

                        case "80GG":
                            strPartC = "PartC80GG";
                            break;

                        case "80GGC":
                            strPartC = "PartC80GGC";
                            break;

                        case "80TTB":
                            strPartC = "PartC80TTB";
                            break;

                        case "80TTA":
                            strPartC = "PartC80TTA";
                            break;

                        case "80U":
                            strPartC = "PartC80U";
                            break;

                        case "80EEA":
                            strPartC = "PartC80EEA";
                            break;

                        case "80EEB":
                            strPartC = "PartC80EEB";
                            break;
                    }
                    navigator.MoveToBookmark(strPartC);
                    navigator.InsertText(Conversions.ToString(Conversion.Val(sprDeduction_Sheet1.Cells[row, 2].Value))).ApplyCharacterFormat(characterFormat);
                }
            }
            navigator.MoveToBookmark("PartCTotalDeduction");
            navigator.InsertText(txtTotalDeduction.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartCTotalIncome");
            navigator.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD1");
            navigator.InsertText(txtTaxPayableIncome.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD2");
            navigator.InsertText(txt87A.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD3");
            navigator.InsertText(txtTaxPayableAfterRebate.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD4");
            navigator.InsertText(txtEducationCess.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD5");
            navigator.InsertText(txtTaxPlusSCEduCess.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD6");
            navigator.InsertText(txtRelief89.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD7");
            navigator.InsertText(txtBalanceTaxPayable.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD8");
            navigator.InsertText(txtInterest234A.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD9");
            navigator.InsertText(txtInterest234B.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD10");
            navigator.InsertText(txtInterest234C.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Fee234F");
            navigator.InsertText(txtInterest234F.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD12");
            navigator.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD13");
            navigator.InsertText(txtAdvTaxPaid.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD14");
            navigator.InsertText(txtSATaxPaid.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD15");
            navigator.InsertText(txtTDSPaid.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD16");
            navigator.InsertText(txtTCSPaid.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD17");
            navigator.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD18");
            navigator.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD19");
            navigator.InsertText(txtRefund.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PartD20");
            navigator.InsertText(Conversions.ToString(Conversion.Val(txtExemptOth.Text))).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("LTCGTotalSale");
            navigator.InsertText(Conversions.ToString(Conversion.Val(txtCGSale.Text))).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("LTCGTotalCost");
            navigator.InsertText(Conversions.ToString(Conversion.Val(txtCGCost.Text))).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("LTCGSec112A");
            navigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCG112A.Text))).ApplyCharacterFormat(characterFormat);

            i = 0;
            if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
            {
                Rows = sprSchBA_Sheet1.NonEmptyRowCount - 1;
                for (int row = 0; row <= Rows; row += 1)
                {
                    i = row + 2;
                    IWTable iwTable = doc.Sections[0].Tables[12];
                    if ((row < (sprSchBA_Sheet1.NonEmptyRowCount - 1)))
                    {
                        iwTable.AddRow(true, true);
                    }
                    ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(characterFormat);
                    ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                    ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                    ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                    ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                    if (Operators.CompareString(sprSchBA_Sheet1.Cells[row, 4].Text, "Yes", false) == 0)
                        ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText("√").ApplyCharacterFormat(characterFormat);
                }
            }

            navigator.MoveToBookmark("VerFullName");
            navigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("VerFatherName");
            navigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("PAN");
            navigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("VerPlace");
            navigator.InsertText(txtFormPlace.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("VerDate");
            navigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Capacity");
            navigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("TRPName");
            navigator.InsertText(txtNameOfTRP.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("TRPAmount");
            navigator.InsertText(txtTRPAmount.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("TRPNo");
            navigator.InsertText(txtTRPIDNo.Text).ApplyCharacterFormat(characterFormat);

            //NatureOfBusiness1
            i = 0;
            short j = 1;
            short n = 1;
            short o = 1;
            if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
            {
                Rows = sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1;
                for (int row = 0; row <= Rows; row += 1)
                {
                    if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[row, 3].Text, "44AD", false) == 0)
                    {
                        i = row + 2;
                        IWTable iwTable = doc.Sections[0].Tables[14];
                        if (j > 1)
                        {
                            iwTable.AddRow(true, true);
                        }
                        ((WTextBody)iwTable[j, 0]).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(characterFormat);
                        ((WTextBody)iwTable[j, 1]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                        ((WTextBody)iwTable[j, 2]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                        ((WTextBody)iwTable[j, 3]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                        j += 1;
                    }
                }
            }

            //NatureOfBusiness2
            if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
            {
                Rows = sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1;
                for (int row = 0; row <= Rows; row += 1)
                {
                    if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[row, 3].Text, "44ADA", false) == 0)
                    {
                        IWTable iwTable = doc.Sections[0].Tables[16];
                        if (n > 1)
                        {
                            iwTable.AddRow(true, true);
                        }
                        ((WTextBody)iwTable[n, 0]).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(characterFormat);
                        ((WTextBody)iwTable[n, 1]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                        ((WTextBody)iwTable[n, 2]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                        ((WTextBody)iwTable[n, 3]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                        n += 1;
                    }
                }
            }

            //NatureOfBusiness3
            if (sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
            {
                Rows = sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1;
                for (int row = 0; row <= Rows; row += 1)
                {
                    if (Operators.CompareString(sprNatureOfBusiness_Sheet1.Cells[row, 3].Text, "44AE", false) == 0)
                    {
                        IWTable iwTable = doc.Sections[0].Tables[18];
                        if (o > 1)
                        {
                            iwTable.AddRow(true, true);
                        }
                        ((WTextBody)iwTable[o, 0]).AddParagraph().AppendText((row + 1).ToString()).ApplyCharacterFormat(characterFormat);
                        ((WTextBody)iwTable[o, 1]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                        ((WTextBody)iwTable[o, 2]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                        ((WTextBody)iwTable[o, 3]).AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                        i += 1;
                        o += 1;
                    }
                }
            }

            Rows = spr44AE_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 2;
                IWTable iwTable = doc.Sections[0].Tables[19];
                if ((row < (spr44AE_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(spr44AE_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(spr44AE_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(spr44AE_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(spr44AE_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(spr44AE_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterFormat);
            }
            
            navigator.MoveToBookmark("SchBPE1a");
            navigator.InsertText(txtGTOaccount.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("SchBPE1b");
            navigator.InsertText(txtGTOCash.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("SchBPE1c");
            navigator.InsertText(txtGTOother.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("SchBPE2a");
            navigator.InsertText(txtGTO6Per.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("SchBPE2b");
            navigator.InsertText(txtGTO8Per.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE2c");
            navigator.InsertText(txtTotal44AD.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE3");
            navigator.InsertText(txtGTO44ADA.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE3a");
            navigator.InsertText(txtGTO44ADAaccount.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE3b");
            navigator.InsertText(txtGTO44ADACash.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE3c");
            navigator.InsertText(txtGTO44ADAOther.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE4");
            navigator.InsertText(txt44ADA.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE5");
            navigator.InsertText(txtPIncFrmHVehicles.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE6");
            navigator.InsertText(txtSalaryInterestPaid.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE7");
            navigator.InsertText(txtTotal44AE.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE8");
            navigator.InsertText(txtTotalBP.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE11");
            navigator.InsertText(txtFinPartner.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE12");
            navigator.InsertText(txtFinSecured.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE13");
            navigator.InsertText(txtFinUnsecured.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE14");
            navigator.InsertText(txtFinAdvance.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE15");
            navigator.InsertText(txtFinSundryCre.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE16");
            navigator.InsertText(txtFinLia.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE17");
            navigator.InsertText(txtFinTotCapi.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE18");
            navigator.InsertText(txtFinFixed.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE19");
            navigator.InsertText(txtFinInventory.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE20");
            navigator.InsertText(txtFinDebtors.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE21");
            navigator.InsertText(txtFinBankBalance.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE22");
            navigator.InsertText(txtFinCash.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE23");
            navigator.InsertText(txtFinLoans.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE24");
            navigator.InsertText(txtFinOtherAsset.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("SchBPE25");
            navigator.InsertText(txtFinTotAsset.Text).ApplyCharacterFormat(characterFormat);

            i = 0;
            Rows = sprExemptIncome_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 1;
                IWTable iwTable = doc.Sections[0].Tables[10];
                if ((row < (sprExemptIncome_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
            }

            i = 0;
            Rows = sprTaxPayment_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 3;
                IWTable iwTable = doc.Sections[0].Tables[34];
                if ((row < (sprTaxPayment_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprTaxPayment_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprTaxPayment_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprTaxPayment_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(sprTaxPayment_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterFormat);
            }

            Rows = sprTCS_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 3;
                IWTable iwTable = doc.Sections[0].Tables[35];
                if ((row < (sprTCS_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(sprTCS_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
            }
            
            Rows = sprTDSOnSalary_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 3;
                IWTable iwTable = doc.Sections[0].Tables[36];
                if ((row < (sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprTDSOnSalary_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprTDSOnSalary_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprTDSOnSalary_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(sprTDSOnSalary_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
            }

            Rows = sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 4;
                IWTable iwTable = doc.Sections[0].Tables[37];
                if ((row < (sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 7]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 8]).AddParagraph().AppendText(sprTDSOnOthThanSal_Sheet1.Cells[row,7].Text).ApplyCharacterFormat(characterFormat);
            }

            Rows = sprTDS26QC_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 4;
                IWTable iwTable = doc.Sections[0].Tables[38];
                if ((row < (sprTDS26QC_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 7]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 8]).AddParagraph().AppendText(sprTDS26QC_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterFormat);
            }

            navigator.MoveToBookmark("Div156");
            navigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Div166");
            navigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 2].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Div169");
            navigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 3].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Div1612");
            navigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 4].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Div163");
            navigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 5].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("US89Ai");
            navigator.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("US89Aii");
            navigator.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("US89Aiii");
            navigator.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 3].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("US89Aiv");
            navigator.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("US89Av");
            navigator.InsertText(sprOSAccruDtls_Sheet1.Cells[1, 5].Text).ApplyCharacterFormat(characterFormat);

            //Schedule GST
            i = 0;
            Rows = sprGST_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 2;
                IWTable iwTable = doc.Sections[0].Tables[21];
                if (row < (sprGST_Sheet1.NonEmptyRowCount - 1))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprGST_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprGST_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
            }

            //80GA
            i = 0;
            Rows = spr80GA_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 3;
                IWTable iwTable = doc.Sections[0].Tables[25];
                if (row < (spr80GA_Sheet1.NonEmptyRowCount - 1))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[row, 0].Text + "  " + spr80GA_Sheet1.Cells[row, 1].Text + "  " + spr80GA_Sheet1.Cells[row, 2].Text + "  " + spr80GA_Sheet1.Cells[row, 3].Text + "  " + spr80GA_Sheet1.Cells[row, 4].Text.ToString()).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterFormat);
            }
            
            navigator.MoveToBookmark("totCash80A");
            navigator.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("totOther80A");
            navigator.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("totDonation80A");
            navigator.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("totEligible80A");
            navigator.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(characterFormat);

            //80GB
            i = 0;
            Rows = spr80GB_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 3;
                IWTable iwTable = doc.Sections[0].Tables[27];
                if (row < (spr80GB_Sheet1.NonEmptyRowCount - 1))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[row, 0].Text + "  " + spr80GB_Sheet1.Cells[row, 1].Text + "  " + spr80GB_Sheet1.Cells[row, 2].Text + "  " + spr80GB_Sheet1.Cells[row, 3].Text + "  " + spr80GB_Sheet1.Cells[row, 4].Text.ToString()).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterFormat);
            }

            navigator.MoveToBookmark("totCash80B");
            navigator.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("totOther80B");
            navigator.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("totDonation80B");
            navigator.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("totEligible80B");
            navigator.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(characterFormat);

            //80GC
            i = 0;
            Rows = spr80GC_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 3;
                IWTable iwTable = doc.Sections[0].Tables[29];
                if (row < (spr80GC_Sheet1.NonEmptyRowCount - 1))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[row, 0].Text + "  " + spr80GC_Sheet1.Cells[row, 1].Text + "  " + spr80GC_Sheet1.Cells[row, 2].Text + "  " + spr80GC_Sheet1.Cells[row, 3].Text + "  " + spr80GC_Sheet1.Cells[row, 4].Text.ToString()).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterFormat);
            }

            navigator.MoveToBookmark("totCash80C");
            navigator.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("totOther80C");
            navigator.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("totDonation80C");
            navigator.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("totEligible80C");
            navigator.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(characterFormat);

            //80GD
            i = 0;
            Rows = spr80GD_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 3;
                IWTable iwTable = doc.Sections[0].Tables[31];
                if (row < (spr80GD_Sheet1.NonEmptyRowCount - 1))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[row, 0].Text + "  " + spr80GD_Sheet1.Cells[row, 1].Text + "  " + spr80GD_Sheet1.Cells[row, 2].Text + "  " + spr80GD_Sheet1.Cells[row, 3].Text + "  " + spr80GD_Sheet1.Cells[row, 4].Text.ToString()).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[row, 8].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[row, 9].Text).ApplyCharacterFormat(characterFormat);
            }

            navigator.MoveToBookmark("totCash80D");
            navigator.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("totOther80D");
            navigator.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("totDonation80D");
            navigator.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("totEligible80D");
            navigator.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(characterFormat);

            navigator.MoveToBookmark("tot80GCash");
            navigator.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("tot80GOther");
            navigator.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("tot80GTot");
            navigator.InsertText(txtTotalDonat80G.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("tot80GEligible");
            navigator.InsertText(txtTotEligibleDonat80G.Text).ApplyCharacterFormat(characterFormat);
            
            //80GGC
            i = 0;
            Rows = spr80GGC_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 4;
                IWTable iwTable = doc.Sections[0].Tables[41];
                if (row < (spr80GGC_Sheet1.NonEmptyRowCount - 1))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 7]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterFormat);
            }

            navigator.MoveToBookmark("Sch80GGCCash");
            navigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80GGCOther");
            navigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80GGCTotal");
            navigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Sch80GGCEligible");
            navigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(characterFormat);

            //80DD
            i = 0;
            Rows = spr80DD_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 3;
                IWTable iwTable = doc.Sections[0].Tables[43];
                if (row < (spr80DD_Sheet1.NonEmptyRowCount - 1))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 7]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 8]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterFormat);
            }

            //80U
            i = 0;
            Rows = spr80U_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 3;
                IWTable iwTable = doc.Sections[0].Tables[44];
                if (row < (spr80U_Sheet1.NonEmptyRowCount - 1))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(spr80U_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(spr80U_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(spr80U_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(spr80U_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(spr80U_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterFormat);
            }

            navigator.MoveToBookmark("HRAWP");
            navigator.InsertText(sprHRACalculation_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("HRARecd");
            navigator.InsertText(sprHRACalculation_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("HRARentPaid");
            navigator.InsertText(sprHRACalculation_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Salary171");
            navigator.InsertText(sprHRACalculation_Sheet1.Cells[3, 1].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Bsalary");
            navigator.InsertText(sprHRACalculation_Sheet1.Cells[4, 1].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("DearAllwnc");
            navigator.InsertText(sprHRACalculation_Sheet1.Cells[5, 1].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Salary10per");
            navigator.InsertText(sprHRACalculation_Sheet1.Cells[6, 1].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("Salary4050per");
            navigator.InsertText(sprHRACalculation_Sheet1.Cells[7, 1].Text).ApplyCharacterFormat(characterFormat);
            navigator.MoveToBookmark("HRAAllow");
            navigator.InsertText(sprHRACalculation_Sheet1.Cells[8, 1].Text).ApplyCharacterFormat(characterFormat);

            //80C
            i = 0;
            Rows = spr80CDetails_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 2;
                IWTable iwTable = doc.Sections[0].Tables[46];
                if (row < (spr80CDetails_Sheet1.NonEmptyRowCount - 1))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
            }

            //80D
            i = 0;
            Rows = spr80DHealthIns1a_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 2;
                IWTable iwTable = doc.Sections[0].Tables[47];
                if ((row < (spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
            }

            i = 0;
            Rows = spr80DHealthIns1b_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 2;
                IWTable iwTable = doc.Sections[0].Tables[48];
                if ((row < (spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
            }

            i = 0;
            Rows = spr80DHealthIns2a_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 2;
                IWTable iwTable = doc.Sections[0].Tables[49];
                if ((row < (spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
            }

            i = 0;
            Rows = spr80DHealthIns2b_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 2;
                IWTable iwTable = doc.Sections[0].Tables[50];
                if ((row < (spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
            }

            i = 0;
            Rows = sprHPInterest_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 2;
                IWTable iwTable = doc.Sections[0].Tables[51];
                if ((row < (sprHPInterest_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 7]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterFormat);
            }

            i = 0;
            Rows = sprInt80E_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 2;
                IWTable iwTable = doc.Sections[0].Tables[52];
                if ((row < (sprInt80E_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 7]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterFormat);
            }

            i = 0;
            Rows = sprInt80EE_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 2;
                IWTable iwTable = doc.Sections[0].Tables[53];
                if ((row < (sprInt80EE_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 7]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterFormat);
            }
            navigator.MoveToBookmark("StampValue80EEA");
            navigator.InsertText(txt80EEAStampValue.Text).ApplyCharacterFormat(characterFormat);

            i = 0;
            Rows = sprInt80EEA_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 3;
                IWTable iwTable = doc.Sections[0].Tables[54];
                if ((row < (sprInt80EEA_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 7]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterFormat);
            }

            i = 0;
            Rows = sprInt80EEB_Sheet1.NonEmptyRowCount-1;
            for (int row = 0; row <= Rows; row += 1)
            {
                i = row + 2;
                IWTable iwTable = doc.Sections[0].Tables[55];
                if ((row < (sprInt80EEB_Sheet1.NonEmptyRowCount - 1)))
                {
                    iwTable.AddRow(true, true);
                }
                ((WTextBody)iwTable[i, 0]).AddParagraph().AppendText(Convert.ToString(row + 1)).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 1]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[row, 0].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 2]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[row, 1].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 3]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[row, 2].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 4]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[row, 3].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 5]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[row, 4].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 6]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[row, 5].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 7]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[row, 6].Text).ApplyCharacterFormat(characterFormat);
                ((WTextBody)iwTable[i, 8]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[row, 7].Text).ApplyCharacterFormat(characterFormat);
            }

            if (chkprintdate.Checked)
            {
                navigator.MoveToBookmark("FooterPrintdate");
                navigator.InsertText("Printed by GalreRen-" + DateTime.Now.ToString()).ApplyCharacterFormat(characterFormat);
            }
            doc.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY.ToString() + ".docx");
            if (chkPDF.Checked)
            {
                TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY.ToString());
            }
            else
            {
                Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY.ToString() + ".docx");
            }
            this.Cursor = System.Windows.Forms.Cursors.Default;
        }
    }
}
