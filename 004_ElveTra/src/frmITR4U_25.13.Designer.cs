using System;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
public partial class frmITR4U_25 : global::System.Windows.Forms.Form
{
        private void WordITRPreview()
        {
            this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
            if (Operators.CompareString(this.txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
                this.Cursor = System.Windows.Forms.Cursors.Default;
                return;
            }
            var wordDocument = new WordDocument(Application.StartupPath + "\\Report\\ITR4-25", Syncfusion.DocIO.FormatType.Docx);
            var bookInitializer = new BookmarksNavigator(wordDocument);
            var CharacterFormat = new WCharacterFormat(wordDocument);
            CharacterFormat.Bold = true;
            CharacterFormat.FontSize = 9f;
            CharacterFormat.FontName = "Times New Roman";
            string name = this.txtFirstName.Text;
            if (Operators.CompareString(this.txtMiddleName.Text, "", false) != 0)
            {
                name = name + " " + this.txtMiddleName.Text;
            }
            if (Operators.CompareString(this.txtLastName.Text, "", false) != 0)
            {
                name = name + " " + this.txtLastName.Text;
            }
            bookInitializer.MoveToBookmark("FooterName");
            bookInitializer.InsertText(name + " " + TPITRMod1.strAY)
                           .ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PIFirst");
            bookInitializer.InsertText(this.txtFirstName.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PIMidd");
            bookInitializer.InsertText(this.txtMiddleName.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PILast");
            bookInitializer.InsertText(this.txtLastName.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PIPAN");
            bookInitializer.InsertText(this.txtPAN.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PIDOB");
            bookInitializer.InsertText(this.mskDOB.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PIFlat");
            bookInitializer.InsertText(this.txtAddress1.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PIPremises");
            bookInitializer.InsertText(this.txtAddress2.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PIRoad");
            bookInitializer.InsertText(this.txtAddress3.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PIArea");
            bookInitializer.InsertText(this.txtAddress4.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PICity");
            bookInitializer.InsertText(this.txtCity.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PICountry");
            bookInitializer.InsertText(this.cboCountry.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PIState");
            bookInitializer.InsertText(this.cboState.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PIPIN");
            bookInitializer.InsertText(this.txtPIN.Text).ApplyCharacterFormat(CharacterFormat);
            if (this.cboEmployerCategory.SelectedIndex == 0)
            {
                bookInitializer.MoveToBookmark("PIGovt");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (this.cboEmployerCategory.SelectedIndex == 1)
            {
                bookInitializer.MoveToBookmark("PISGovt");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (this.cboEmployerCategory.SelectedIndex == 2)
            {
                bookInitializer.MoveToBookmark("PIPSU");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (this.cboEmployerCategory.SelectedIndex == 3)
            {
                bookInitializer.MoveToBookmark("PIPensionersCG");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (this.cboEmployerCategory.SelectedIndex == 4)
            {
                bookInitializer.MoveToBookmark("PIPensionersSG");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (this.cboEmployerCategory.SelectedIndex == 5)
            {
                bookInitializer.MoveToBookmark("PIPensionersPSU");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (this.cboEmployerCategory.SelectedIndex == 6)
            {
                bookInitializer.MoveToBookmark("PIPensionersOTH");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (this.cboEmployerCategory.SelectedIndex == 7)
            {
                bookInitializer.MoveToBookmark("PIOther");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (this.cboEmployerCategory.SelectedIndex == 8)
            {
                bookInitializer.MoveToBookmark("PINA");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            if (Operators.CompareString(this.cboSevenProvo.Text, "Yes", false) == 0)
            {
                bookInitializer.MoveToBookmark("incomeunder139Yes");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (Operators.CompareString(this.cboSevenProvo.Text, "No", false) == 0)
            {
                bookInitializer.MoveToBookmark("incomeunder139No");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            if (Operators.CompareString(this.cboDiposited1Crore.Text, "Yes", false) == 0)
            {
                bookInitializer.MoveToBookmark("exceed1croreYes");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                bookInitializer.MoveToBookmark("amount1");
                bookInitializer.InsertText(this.txtDiposited1Crore.Text).ApplyCharacterFormat(CharacterFormat);
            }
            else if (Operators.CompareString(this.cboDiposited1Crore.Text, "No", false) == 0)
            {
                bookInitializer.MoveToBookmark("exceed1croreNo");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            if (Operators.CompareString(this.cboTravelExpenses.Text, "Yes", false) == 0)
            {
                bookInitializer.MoveToBookmark("exceed2lakhsYes");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                bookInitializer.MoveToBookmark("amount2");
                bookInitializer.InsertText(this.txtTravelExpenses.Text).ApplyCharacterFormat(CharacterFormat);
            }
            else if (Operators.CompareString(this.cboTravelExpenses.Text, "No", false) == 0)
            {
                bookInitializer.MoveToBookmark("exceed2lakhsNo");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            if (Operators.CompareString(this.cboElectric.Text, "Yes", false) == 0)
            {
                bookInitializer.MoveToBookmark("exceed1lakhYes");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                bookInitializer.MoveToBookmark("amount3");
                bookInitializer.InsertText(this.txtElectric.Text).ApplyCharacterFormat(CharacterFormat);
            }
            else if (Operators.CompareString(this.cboElectric.Text, "No", false) == 0)
            {
                bookInitializer.MoveToBookmark("exceed1lakhNo");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            if (Operators.CompareString(this.cboAsseseeRepFlg.Text, "Yes", false) == 0)
            {
                bookInitializer.MoveToBookmark("RepresentativeYes");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                bookInitializer.MoveToBookmark("repName");
                bookInitializer.InsertText(this.txtReprName.Text).ApplyCharacterFormat(CharacterFormat);
                bookInitializer.MoveToBookmark("repCapacity");
                bookInitializer.InsertText(this.cboRepCapacity.Text).ApplyCharacterFormat(CharacterFormat);
                bookInitializer.MoveToBookmark("repAddress");
                bookInitializer.InsertText(this.txtReprAddress.Text).ApplyCharacterFormat(CharacterFormat);
                bookInitializer.MoveToBookmark("repPAN");
                bookInitializer.InsertText(this.mskReprPAN.Text).ApplyCharacterFormat(CharacterFormat);
            }
            else if (Operators.CompareString(this.cboAsseseeRepFlg.Text, "No", false) == 0)
            {
                bookInitializer.MoveToBookmark("RepresentativeNo");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            string selfFlag = this.cboSeniorCitizenFlag.Text;
            if (Operators.CompareString(selfFlag, "Yes", false) != 0)
            {
                if (Operators.CompareString(selfFlag, "No", false) == 0)
                {
                    bookInitializer.MoveToBookmark("Sch80D1N");
                    bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                }
                else if (Operators.CompareString(selfFlag, "Not claiming for Self/ Family", false) == 0)
                {
                    bookInitializer.MoveToBookmark("Sch80D1NotClaim");
                    bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                }
            }
            else
            {
                bookInitializer.MoveToBookmark("Sch80D1Y");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            string parentsFlag = this.cboParentsSeniorCitizenFlag.Text;
            if (Operators.CompareString(parentsFlag, "Yes", false) != 0)
            {
                if (Operators.CompareString(parentsFlag, "No", false) == 0)
                {
                    bookInitializer.MoveToBookmark("Sch80D2N");
                    bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                }
                else if (Operators.CompareString(parentsFlag, "Not claiming for Parents", false) == 0)
                {
                    bookInitializer.MoveToBookmark("Sch80D2NotClaim");
                    bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                }
            }
            else
            {
                bookInitializer.MoveToBookmark("Sch80D2Y");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            bookInitializer.MoveToBookmark("Sch80D1a");
            bookInitializer.InsertText(this.txtSelfAndFamily.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D1ai");
            bookInitializer.InsertText(this.txtHealthInsPremSlfFam.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D1aii");
            bookInitializer.InsertText(this.txtPrevHlthChckUpSlfFam.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D1b");
            bookInitializer.InsertText(this.txtSelfAndFamilySeniorCitizen.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D1bi");
            bookInitializer.InsertText(this.txtHlthInsPremSlfFamSrCtzn.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D1bii");
            bookInitializer.InsertText(this.txtPrevHlthChckUpSlfFamSrCtzn.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D1biii");
            bookInitializer.InsertText(this.txtMedicalExpSlfFamSrCtzn.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D2a");
            bookInitializer.InsertText(this.txtParents.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D2ai");
            bookInitializer.InsertText(this.txtHlthInsPremParents.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D2aii");
            bookInitializer.InsertText(this.txtPrevHlthChckUpParents.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D2b");
            bookInitializer.InsertText(this.txtParentsSeniorCitizen.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D2bi");
            bookInitializer.InsertText(this.txtHlthInsPremParentsSrCtzn.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D2bii");
            bookInitializer.InsertText(this.txtPrevHlthChckUpParentsSrCtzn.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D2biii");
            bookInitializer.InsertText(this.txtMedicalExpParentsSrCtzn.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80D3");
            bookInitializer.InsertText(this.txtEligibleAmountOfDedn.Text).ApplyCharacterFormat(CharacterFormat);
            if (this.cboStatus.SelectedIndex == 0)
            {
                bookInitializer.MoveToBookmark("PII");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (this.cboStatus.SelectedIndex == 1)
            {
                bookInitializer.MoveToBookmark("PIH");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else
            {
                bookInitializer.MoveToBookmark("PIF");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            bookInitializer.MoveToBookmark("PIEmail");
            bookInitializer.InsertText(this.txtEmail.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PISTD");
            bookInitializer.InsertText(this.txtSTDCode.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PIPhone");
            bookInitializer.InsertText(this.txtPhoneNo.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PIMob2");
            bookInitializer.InsertText(this.txtMobileNo2.Text).ApplyCharacterFormat(CharacterFormat);
            string returnCode = this.cboReturnCode.Text;
            switch (returnCode)
            {
                case "11-Before due date-139(1)":
                    {
                        bookInitializer.MoveToBookmark("PIReturnField1");
                        bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }
                case "12-After due date-139(4)":
                    {
                        bookInitializer.MoveToBookmark("PIReturnField2");
                        bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }
                case "13-In Response to Notice-u/s 142(1)":
                    {
                        bookInitializer.MoveToBookmark("PIReturnField5");
                        bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }
                case "14-In Response to Notice-u/s 148":
                    {
                        bookInitializer.MoveToBookmark("PIReturnField6");
                        bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }
                case "15-u/s 153A":
                    {
                        bookInitializer.MoveToBookmark("PIReturnField9");
                        bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }
                case "16-Response to Notice-u/s 153A/153C":
                    {
                        bookInitializer.MoveToBookmark("PIReturnField8");
                        bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }
                case "17-Revised Return-139(5)":
                    {
                        bookInitializer.MoveToBookmark("PIReturnField3");
                        bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }
                case "18-Response to Notice-u/s 139(9)":
                    {
                        bookInitializer.MoveToBookmark("PIReturnField4");
                        bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }
                case "20-u/s 119(2)(b)":
                    {
                        bookInitializer.MoveToBookmark("PIReturnField7");
                        bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
                        break;
                    }
            }
            bookInitializer.MoveToBookmark("PIReceiptNo");
            bookInitializer.InsertText(this.txtAcknowNo.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("ITRDueDate");
            bookInitializer.InsertText(this.cboITRDueDate.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("NewTaxRegimeAckNo");
            bookInitializer.InsertText(this.mskForm10IEADate.Text + "  " + this.txtForm10IEAAckNo.Text).ApplyCharacterFormat(CharacterFormat);
            if (this.cbo1.SelectedIndex == 0)
            {
                bookInitializer.MoveToBookmark("NewTaxRegimeYes1");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else
            {
                bookInitializer.MoveToBookmark("NewTaxRegimeNo1");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            bookInitializer.MoveToBookmark("NewTaxRegimeAckNo1");
            bookInitializer.InsertText(this.mskForm10IEADate1.Text + "  " + this.txtForm10IEAAckNo1.Text).ApplyCharacterFormat(CharacterFormat);
            if (this.cbo2.SelectedIndex == 0)
            {
                bookInitializer.MoveToBookmark("NewTaxRegimeYes2");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else
            {
                bookInitializer.MoveToBookmark("NewTaxRegimeNo2");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            bookInitializer.MoveToBookmark("NewTaxRegimeAckNo2");
            bookInitializer.InsertText(this.mskForm10IEADate2.Text + "  " + this.txtForm10IEAAckNo2.Text).ApplyCharacterFormat(CharacterFormat);
            if (this.cbo3.SelectedIndex == 0)
            {
                bookInitializer.MoveToBookmark("NewTaxRegimeYes3");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else
            {
                bookInitializer.MoveToBookmark("NewTaxRegimeNo3");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            bookInitializer.MoveToBookmark("NewTaxRegimeAckNo3");
            bookInitializer.InsertText(this.mskForm10IEADate3.Text + "  " + this.txtForm10IEAAckNo3.Text).ApplyCharacterFormat(CharacterFormat);
            if (Operators.CompareString(this.cboclauseiv7provisio139i.Text, "Yes", false) == 0)
            {
                bookInitializer.MoveToBookmark("clauseiv7provisio139iYes");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (Operators.CompareString(this.cboclauseiv7provisio139i.Text, "No", false) == 0)
            {
                bookInitializer.MoveToBookmark("clauseiv7provisio139iNo");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            bookInitializer.MoveToBookmark("DateOfFilingOriReturn");
            bookInitializer.InsertText(this.txtRetDate.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("DateOfResponse");
            bookInitializer.InsertText(this.mskNoticeDate.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PIAadhaar");
            bookInitializer.InsertText((Operators.CompareString(this.txtAadharNo.Text, "", false) != 0) ? this.txtAadharNo.Text : this.txtAadharId.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartB1");
            bookInitializer.InsertText(this.txtBusinessIncome.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SalGross");
            bookInitializer.InsertText(Conversions.ToString(Conversion.Val(this.txtSal.Text) + Conversion.Val(this.txtSalLieu.Text) + Conversion.Val(this.txtSalPer.Text))).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SalIncome");
            bookInitializer.InsertText(this.txtSal.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SalPer");
            bookInitializer.InsertText(this.txtSalPer.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SalProfit");
            bookInitializer.InsertText(this.txtSalLieu.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SalAllow");
            bookInitializer.InsertText(this.txtSalAllow.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("IncomeClaimed89A");
            bookInitializer.InsertText(this.txtIncreliefus89A.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SalNet");
            bookInitializer.InsertText(this.txtSalNet.Text).ApplyCharacterFormat(CharacterFormat);
            var tableRow = 0;
            short lastRow = (short)Math.Round((double)(this.sprSal89A_Sheet1.NonEmptyRowCount - 1));
            var i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 1;
                IWTable table = wordDocument.Sections[0].Tables[3];
                table.AddRow(true, true);
                var paragraph = ((WTextBody)table[tableRow, 0]).AddParagraph();
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                paragraph.AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprSal89A_Sheet1.Cells[i, 0].Text)
                                           .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprSal89A_Sheet1.Cells[i, 1].Text)
                                           .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            lastRow = (short)Math.Round((double)(this.sprSalAllowance_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 1;
                IWTable table = wordDocument.Sections[0].Tables[4];
                table.AddRow(true, true);
                var paragraph = ((WTextBody)table[tableRow, 0]).AddParagraph();
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                paragraph.AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprSalAllowance_Sheet1.Cells[i, 0].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprSalAllowance_Sheet1.Cells[i, 1].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprSalAllowance_Sheet1.Cells[i, 2].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            bookInitializer.MoveToBookmark("SalDed16");
            bookInitializer.InsertText(Conversions.ToString(Conversion.Val(this.txtSal16iaDed.Text) + Conversion.Val(this.txtSal16iiDed.Text) + Conversion.Val(this.txtSal16iiiDed.Text))).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SalStdDed");
            bookInitializer.InsertText(this.txtSal16iaDed.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("incomeundercontry89N");
            bookInitializer.InsertText(this.txtSalNotified89A.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Incomeothercounty89A");
            bookInitializer.InsertText(this.txtSalOthNotified89A.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SalEW");
            bookInitializer.InsertText(this.txtSal16iiDed.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SalPT");
            bookInitializer.InsertText(this.txtSal16iiiDed.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartB2");
            bookInitializer.InsertText(this.txtSalIncome.Text).ApplyCharacterFormat(CharacterFormat);
            if (this.cboHPType.SelectedIndex == 1)
            {
                bookInitializer.MoveToBookmark("chkSelfOccupied");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (this.cboHPType.SelectedIndex == 0)
            {
                bookInitializer.MoveToBookmark("chkLetOut");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            else if (this.cboHPType.SelectedIndex == 2)
            {
                bookInitializer.MoveToBookmark("chkDeemedLetOut");
                bookInitializer.InsertText("√").ApplyCharacterFormat(CharacterFormat);
            }
            bookInitializer.MoveToBookmark("HPGross");
            bookInitializer.InsertText(this.txtHPRent.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("HPLocal");
            bookInitializer.InsertText(this.txtHPMuncipal.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("HPAnnual");
            bookInitializer.InsertText(this.txtHPAnnu.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("HP30");
            bookInitializer.InsertText(this.txtHP30.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("HPInterest");
            bookInitializer.InsertText(this.txtHpInterest.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("HPArrears");
            bookInitializer.InsertText(this.txtHPUnrealiseRent.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartB3");
            bookInitializer.InsertText(this.txtHouseIncome.Text).ApplyCharacterFormat(CharacterFormat);
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.sprOS_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 1;
                IWTable table = wordDocument.Sections[0].Tables[6];
                if (i < Math.Round((double)(this.sprOS_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                var paragraph = ((WTextBody)table[tableRow, 0]).AddParagraph();
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                paragraph.AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprOS_Sheet1.Cells[i, 0].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprOS_Sheet1.Cells[i, 1].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprOS_Sheet1.Cells[i, 2].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            bookInitializer.MoveToBookmark("PartB4");
            bookInitializer.InsertText(this.txtOtherIncom.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Ded57iia");
            bookInitializer.InsertText(this.txtDed57iia.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Ded89Aiia");
            bookInitializer.InsertText(this.txtIncreliefus89AOS.Text)
                           .ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartB5");
            bookInitializer.InsertText(this.txtGrossTotalIncome.Text).ApplyCharacterFormat(CharacterFormat);
            int lastDeductionRow = this.sprDeduction_Sheet1.NonEmptyRowCount - 1;
            unchecked
            {
                for (int key = 0; key <= lastDeductionRow; ++key)
                {
                    if (Operators.CompareString(this.sprDeduction_Sheet1.Cells[key, 0].Text, "", false) != 0)
                    {
                        var bookmarkName = "";
                        string section = this.sprDeduction_Sheet1.Cells[key, 0].Text;
                        switch (section)
                        {
                            case "80C":
                                bookmarkName = "PartC80C";
                                break;
                            case "80CCC":
                                bookmarkName = "PartC80CCC";
                                break;
                            case "80CCDEmployeeOrSE":
                                bookmarkName = "PartC80CCD1";
                                break;
                            case "80CCDEmployer":
                                bookmarkName = "PartC80CCD2";
                                break;
                            case "80CCD1B":
                                bookmarkName = "PartC80CCD1B";
                                break;
                            case "80D":
                                bookmarkName = "PartC80D";
                                break;
                            case "80CCG":
                                bookmarkName = "PartC80CCG";
                                break;
                            case "80DD":
                                bookmarkName = "PartC80DD";
                                break;
                            case "80DDB":
                                bookmarkName = "PartC80DDB";
                                break;
                            case "80E":
                                bookmarkName = "PartC80E";
                                break;
                            case "80EE":
                                bookmarkName = "PartC80EE";
                                break;
                            case "80G":
                                bookmarkName = "PartC80G";
                                break;
                            case "80GG":
                                bookmarkName = "PartC80GG";
                                break;
                            case "80GGC":
                                bookmarkName = "PartC80GGC";
                                break;
                            case "80TTB":
                                bookmarkName = "PartC80TTB";
                                break;
                            case "80TTA":
                                bookmarkName = "PartC80TTA";
                                break;
                            case "80U":
                                bookmarkName = "PartC80U";
                                break;
                            case "80EEA":
                                bookmarkName = "PartC80EEA";
                                break;
                            case "80EEB":
                                bookmarkName = "PartC80EEB";
                                break;
                        }

                        bookInitializer.MoveToBookmark(bookmarkName);
                        bookInitializer.InsertText(Conversions.ToString(Conversion.Val(this.sprDeduction_Sheet1.Cells[key, 2].Value))).ApplyCharacterFormat(CharacterFormat);
                    }
                }
            }

            bookInitializer.MoveToBookmark("PartCTotalDeduction");
            bookInitializer.InsertText(this.txtTotalDeduction.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartCTotalIncome");
            bookInitializer.InsertText(this.txtTotalIncome.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD1");
            bookInitializer.InsertText(this.txtTaxPayableIncome.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD2");
            bookInitializer.InsertText(this.txt87A.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD3");
            bookInitializer.InsertText(this.txtTaxPayableAfterRebate.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD4");
            bookInitializer.InsertText(this.txtEducationCess.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD5");
            bookInitializer.InsertText(this.txtTaxPlusSCEduCess.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD6");
            bookInitializer.InsertText(this.txtRelief89.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD7");
            bookInitializer.InsertText(this.txtBalanceTaxPayable.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD8");
            bookInitializer.InsertText(this.txtInterest234A.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD9");
            bookInitializer.InsertText(this.txtInterest234B.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD10");
            bookInitializer.InsertText(this.txtInterest234C.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Fee234F");
            bookInitializer.InsertText(this.txtInterest234F.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD12");
            bookInitializer.InsertText(this.txtTotTxplsIntrst.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD13");
            bookInitializer.InsertText(this.txtAdvTaxPaid.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD14");
            bookInitializer.InsertText(this.txtSATaxPaid.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD15");
            bookInitializer.InsertText(this.txtTDSPaid.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD16");
            bookInitializer.InsertText(this.txtTCSPaid.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD17");
            bookInitializer.InsertText(this.txtTotalTaxPaid.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD18");
            bookInitializer.InsertText(this.txtTaxPayable.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD19");
            bookInitializer.InsertText(this.txtRefund.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PartD20");
            bookInitializer.InsertText(Conversions.ToString(Conversion.Val(this.txtExemptOth.Text))).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("LTCGTotalSale");
            bookInitializer.InsertText(Conversions.ToString(Conversion.Val(this.txtCGSale.Text))).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("LTCGTotalCost");
            bookInitializer.InsertText(Conversions.ToString(Conversion.Val(this.txtCGCost.Text))).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("LTCGSec112A");
            bookInitializer.InsertText(Conversions.ToString(Conversion.Val(this.txtLTCG112A.Text))).ApplyCharacterFormat(CharacterFormat);
            tableRow = 0;
            if (this.sprSchBA_Sheet1.NonEmptyRowCount > 0)
            {
                lastRow = (short)Math.Round((double)(this.sprSchBA_Sheet1.NonEmptyRowCount - 1));
                for (i = 0; i <= lastRow; i++)
                {
                    tableRow = i + 2;
                    IWTable table = wordDocument.Sections[0].Tables[12];
                    if (i < Math.Round((double)(this.sprSchBA_Sheet1.NonEmptyRowCount - 1)))
                    {
                        table.AddRow(true, true);
                    }
                    int serialNo = (int)Math.Round((double)unchecked(i + 1));
                    ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(serialNo.ToString())
                                                .ApplyCharacterFormat(CharacterFormat);
                    ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprSchBA_Sheet1.Cells[i, 0].Text)
                                                .ApplyCharacterFormat(CharacterFormat);
                    ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprSchBA_Sheet1.Cells[i, 1].Text)
                                                .ApplyCharacterFormat(CharacterFormat);
                    ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.sprSchBA_Sheet1.Cells[i, 2].Text)
                                                .ApplyCharacterFormat(CharacterFormat);
                    ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.sprSchBA_Sheet1.Cells[i, 3].Text)
                                                .ApplyCharacterFormat(CharacterFormat);
                    if (Operators.CompareString(this.sprSchBA_Sheet1.Cells[i, 4].Text, "Yes", false) == 0)
                    {
                        ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText("√")
                                                    .ApplyCharacterFormat(CharacterFormat);
                    }
                }
            }

            bookInitializer.MoveToBookmark("VerFullName");
            bookInitializer.InsertText(this.txtFullName.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("VerFatherName");
            bookInitializer.InsertText(this.txtFatherName.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("PAN");
            bookInitializer.InsertText(this.txtVerificationPAN.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("VerPlace");
            bookInitializer.InsertText(this.txtFormPlace.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("VerDate");
            bookInitializer.InsertText(this.mskFormDate.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Capacity");
            bookInitializer.InsertText(this.cboCapacity.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("TRPName");
            bookInitializer.InsertText(this.txtNameOfTRP.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("TRPAmount");
            bookInitializer.InsertText(this.txtTRPAmount.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("TRPNo");
            bookInitializer.InsertText(this.txtTRPIDNo.Text).ApplyCharacterFormat(CharacterFormat);
            tableRow = 0;
            var row44AD = 1;
            var row44ADA = 1;
            var row44AE = 1;
            if (this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
            {
                lastRow = (short)Math.Round((double)(this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1));
                i = 0;
                while (i <= lastRow)
                {
                    if (Operators.CompareString(this.sprNatureOfBusiness_Sheet1.Cells[i, 3].Text, "44AD", false) == 0)
                    {
                        tableRow = i + 2;
                        IWTable table = wordDocument.Sections[0].Tables[14];
                        if (row44AD > 1)
                        {
                            table.AddRow(true, true);
                        }
                        int serialNo = (int)Math.Round((double)unchecked(i + 1));
                        ((WTextBody)table[row44AD, 0]).AddParagraph().AppendText(serialNo.ToString())
                                                     .ApplyCharacterFormat(CharacterFormat);
                        ((WTextBody)table[row44AD, 1]).AddParagraph().AppendText(this.sprNatureOfBusiness_Sheet1.Cells[i, 1].Text)
                                                     .ApplyCharacterFormat(CharacterFormat);
                        ((WTextBody)table[row44AD, 2]).AddParagraph().AppendText(this.sprNatureOfBusiness_Sheet1.Cells[i, 0].Text)
                                                     .ApplyCharacterFormat(CharacterFormat);
                        ((WTextBody)table[row44AD, 3]).AddParagraph().AppendText(this.sprNatureOfBusiness_Sheet1.Cells[i, 2].Text)
                                                     .ApplyCharacterFormat(CharacterFormat);
                        row44AD = (int)Math.Round((double)unchecked(row44AD + (short)1));
                    }
                    unchecked
                    {
                        ++i;
                    }
                }
            }
            if (this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
            {
                lastRow = (short)Math.Round((double)(this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1));
                i = 0;
                while (i <= lastRow)
                {
                    if (Operators.CompareString(this.sprNatureOfBusiness_Sheet1.Cells[i, 3].Text, "44ADA", false) == 0)
                    {
                        IWTable table = wordDocument.Sections[0].Tables[16];
                        if (row44ADA > 1)
                        {
                            table.AddRow(true, true);
                        }
                        int serialNo = (int)Math.Round((double)unchecked(i + 1));
                        ((WTextBody)table[row44ADA, 0]).AddParagraph().AppendText(serialNo.ToString())
                                                      .ApplyCharacterFormat(CharacterFormat);
                        ((WTextBody)table[row44ADA, 1]).AddParagraph().AppendText(this.sprNatureOfBusiness_Sheet1.Cells[i, 1].Text)
                                                      .ApplyCharacterFormat(CharacterFormat);
                        ((WTextBody)table[row44ADA, 2]).AddParagraph().AppendText(this.sprNatureOfBusiness_Sheet1.Cells[i, 0].Text)
                                                      .ApplyCharacterFormat(CharacterFormat);
                        ((WTextBody)table[row44ADA, 3]).AddParagraph().AppendText(this.sprNatureOfBusiness_Sheet1.Cells[i, 2].Text)
                                                      .ApplyCharacterFormat(CharacterFormat);
                        row44ADA = (int)Math.Round((double)unchecked(row44ADA + (short)1));
                    }
                    unchecked
                    {
                        ++i;
                    }
                }
            }
            if (this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
            {
                lastRow = (short)Math.Round((double)(this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1));
                i = 0;
                while (i <= lastRow)
                {
                    if (Operators.CompareString(this.sprNatureOfBusiness_Sheet1.Cells[i, 3].Text, "44AE", false) == 0)
                    {
                        IWTable table = wordDocument.Sections[0].Tables[18];
                        if (row44AE > 1)
                        {
                            table.AddRow(true, true);
                        }
                        int serialNo = (int)Math.Round((double)unchecked(i + 1));
                        ((WTextBody)table[row44AE, 0]).AddParagraph().AppendText(serialNo.ToString())
                                                      .ApplyCharacterFormat(CharacterFormat);
                        ((WTextBody)table[row44AE, 1]).AddParagraph().AppendText(this.sprNatureOfBusiness_Sheet1.Cells[i, 1].Text)
                                                      .ApplyCharacterFormat(CharacterFormat);
                        ((WTextBody)table[row44AE, 2]).AddParagraph().AppendText(this.sprNatureOfBusiness_Sheet1.Cells[i, 0].Text)
                                                      .ApplyCharacterFormat(CharacterFormat);
                        ((WTextBody)table[row44AE, 3]).AddParagraph().AppendText(this.sprNatureOfBusiness_Sheet1.Cells[i, 2].Text)
                                                      .ApplyCharacterFormat(CharacterFormat);
                        tableRow = (int)Math.Round((double)unchecked(tableRow + (short)1));
                        row44AE = (int)Math.Round((double)unchecked(row44AE + (short)1));
                    }
                    unchecked
                    {
                        ++i;
                    }
                }
            }

            lastRow = (short)Math.Round((double)(this.spr44AE_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 2;
                IWTable table = wordDocument.Sections[0].Tables[19];
                if (i < Math.Round((double)(this.spr44AE_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.spr44AE_Sheet1.Cells[i, 1].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.spr44AE_Sheet1.Cells[i, 0].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.spr44AE_Sheet1.Cells[i, 2].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.spr44AE_Sheet1.Cells[i, 3].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.spr44AE_Sheet1.Cells[i, 4].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            bookInitializer.MoveToBookmark("SchBPE1a");
            bookInitializer.InsertText(this.txtGTOaccount.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE1b");
            bookInitializer.InsertText(this.txtGTOCash.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE1c");
            bookInitializer.InsertText(this.txtGTOother.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE2a");
            bookInitializer.InsertText(this.txtGTO6Per.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE2b");
            bookInitializer.InsertText(this.txtGTO8Per.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE2c");
            bookInitializer.InsertText(this.txtTotal44AD.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE3");
            bookInitializer.InsertText(this.txtGTO44ADA.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE3a");
            bookInitializer.InsertText(this.txtGTO44ADAaccount.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE3b");
            bookInitializer.InsertText(this.txtGTO44ADACash.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE3c");
            bookInitializer.InsertText(this.txtGTO44ADAOther.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE4");
            bookInitializer.InsertText(this.txt44ADA.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE5");
            bookInitializer.InsertText(this.txtPIncFrmHVehicles.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE6");
            bookInitializer.InsertText(this.txtSalaryInterestPaid.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE7");
            bookInitializer.InsertText(this.txtTotal44AE.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE8");
            bookInitializer.InsertText(this.txtTotalBP.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE11");
            bookInitializer.InsertText(this.txtFinPartner.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE12");
            bookInitializer.InsertText(this.txtFinSecured.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE13");
            bookInitializer.InsertText(this.txtFinUnsecured.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE14");
            bookInitializer.InsertText(this.txtFinAdvance.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE15");
            bookInitializer.InsertText(this.txtFinSundryCre.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE16");
            bookInitializer.InsertText(this.txtFinLia.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE17");
            bookInitializer.InsertText(this.txtFinTotCapi.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE18");
            bookInitializer.InsertText(this.txtFinFixed.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE19");
            bookInitializer.InsertText(this.txtFinInventory.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE20");
            bookInitializer.InsertText(this.txtFinDebtors.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE21");
            bookInitializer.InsertText(this.txtFinBankBalance.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE22");
            bookInitializer.InsertText(this.txtFinCash.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE23");
            bookInitializer.InsertText(this.txtFinLoans.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE24");
            bookInitializer.InsertText(this.txtFinOtherAsset.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("SchBPE25");
            bookInitializer.InsertText(this.txtFinTotAsset.Text).ApplyCharacterFormat(CharacterFormat);
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.sprExemptIncome_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 1;
                IWTable table = wordDocument.Sections[0].Tables[10];
                if (i < Math.Round((double)(this.sprExemptIncome_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprExemptIncome_Sheet1.Cells[i, 0].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprExemptIncome_Sheet1.Cells[i, 1].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprExemptIncome_Sheet1.Cells[i, 2].Text)
                                            .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }

            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.sprTaxPayment_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 3;
                IWTable table = wordDocument.Sections[0].Tables[34];
                if (i < Math.Round((double)(this.sprTaxPayment_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString())
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprTaxPayment_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprTaxPayment_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprTaxPayment_Sheet1.Cells[i, 3].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.sprTaxPayment_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }

            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.sprTCS_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 3;
                IWTable table = wordDocument.Sections[0].Tables[35];
                if (i < Math.Round((double)(this.sprTCS_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprTCS_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprTCS_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprTCS_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.sprTCS_Sheet1.Cells[i, 3].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.sprTCS_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.sprTCS_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }

            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 3;
                IWTable table = wordDocument.Sections[0].Tables[36];
                if (i < Math.Round((double)(this.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString())
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprTDSOnSalary_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprTDSOnSalary_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprTDSOnSalary_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.sprTDSOnSalary_Sheet1.Cells[i, 3].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }

            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 4;
                IWTable table = wordDocument.Sections[0].Tables[37];
                if (i < Math.Round((double)(this.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString())
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph()
                                             .AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[i, 3].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[i, 6].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 8]).AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[i, 7].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }

            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.sprTDS26QC_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 4;
                IWTable table = wordDocument.Sections[0].Tables[38];
                if (i < Math.Round((double)(this.sprTDS26QC_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString())
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[i, 3].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[i, 6].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[i, 7].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 8]).AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[i, 8].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            bookInitializer.MoveToBookmark("Div156");
            bookInitializer.InsertText(this.sprOSAccruDtls_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Div166");
            bookInitializer.InsertText(this.sprOSAccruDtls_Sheet1.Cells[0, 2].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Div169");
            bookInitializer.InsertText(this.sprOSAccruDtls_Sheet1.Cells[0, 3].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Div1612");
            bookInitializer.InsertText(this.sprOSAccruDtls_Sheet1.Cells[0, 4].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Div163");
            bookInitializer.InsertText(this.sprOSAccruDtls_Sheet1.Cells[0, 5].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("US89Ai");
            bookInitializer.InsertText(this.sprOSAccruDtls_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("US89Aii");
            bookInitializer.InsertText(this.sprOSAccruDtls_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("US89Aiii");
            bookInitializer.InsertText(this.sprOSAccruDtls_Sheet1.Cells[1, 3].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("US89Aiv");
            bookInitializer.InsertText(this.sprOSAccruDtls_Sheet1.Cells[1, 4].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("US89Av");
            bookInitializer.InsertText(this.sprOSAccruDtls_Sheet1.Cells[1, 5].Text).ApplyCharacterFormat(CharacterFormat);
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.sprGST_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 2;
                IWTable table = wordDocument.Sections[0].Tables[21];
                if (i < Math.Round((double)(this.sprGST_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprGST_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprGST_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.spr80GA_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 3;
                IWTable table = wordDocument.Sections[0].Tables[25];
                if (i < Math.Round((double)(this.spr80GA_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(
                                                 this.spr80GA_Sheet1.Cells[i, 0].Text + "  " + this.spr80GA_Sheet1.Cells[i, 1].Text + "  " + this.spr80GA_Sheet1.Cells[i, 2].Text + "  " + this.spr80GA_Sheet1.Cells[i, 3].Text + "  " + this.spr80GA_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[i, 6].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[i, 7].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[i, 8].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[i, 9].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            bookInitializer.MoveToBookmark("totCash80A");
            bookInitializer.InsertText(this.txtCashDonationA.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("totOther80A");
            bookInitializer.InsertText(this.txtOthDonationA.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("totDonation80A");
            bookInitializer.InsertText(this.txtAmtDonationA.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("totEligible80A");
            bookInitializer.InsertText(this.txtELgAmtDonationA.Text).ApplyCharacterFormat(CharacterFormat);
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.spr80GB_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 3;
                IWTable table = wordDocument.Sections[0].Tables[27];
                if (i < Math.Round((double)(this.spr80GB_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(
                                                 this.spr80GB_Sheet1.Cells[i, 0].Text + "  " + this.spr80GB_Sheet1.Cells[i, 1].Text + "  " + this.spr80GB_Sheet1.Cells[i, 2].Text + "  " + this.spr80GB_Sheet1.Cells[i, 3].Text + "  " + this.spr80GB_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[i, 6].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[i, 7].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[i, 8].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[i, 9].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            bookInitializer.MoveToBookmark("totCash80B");
            bookInitializer.InsertText(this.txtCashDonationB.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("totOther80B");
            bookInitializer.InsertText(this.txtOthDonationB.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("totDonation80B");
            bookInitializer.InsertText(this.txtAmtDonationB.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("totEligible80B");
            bookInitializer.InsertText(this.txtELgAmtDonationB.Text).ApplyCharacterFormat(CharacterFormat);
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.spr80GC_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 3;
                IWTable table = wordDocument.Sections[0].Tables[29];
                if (i < Math.Round((double)(this.spr80GC_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(
                                                 this.spr80GC_Sheet1.Cells[i, 0].Text + "  " + this.spr80GC_Sheet1.Cells[i, 1].Text + "  " + this.spr80GC_Sheet1.Cells[i, 2].Text + "  " + this.spr80GC_Sheet1.Cells[i, 3].Text + "  " + this.spr80GC_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[i, 6].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[i, 7].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[i, 8].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[i, 9].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            bookInitializer.MoveToBookmark("totCash80C");
            bookInitializer.InsertText(this.txtCashDonationC.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("totOther80C");
            bookInitializer.InsertText(this.txtOthDonationC.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("totDonation80C");
            bookInitializer.InsertText(this.txtAmtDonationC.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("totEligible80C");
            bookInitializer.InsertText(this.txtELgAmtDonationC.Text).ApplyCharacterFormat(CharacterFormat);
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.spr80GD_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 3;
                IWTable table = wordDocument.Sections[0].Tables[31];
                if (i < Math.Round((double)(this.spr80GD_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(
                                                 this.spr80GD_Sheet1.Cells[i, 0].Text + "  " + this.spr80GD_Sheet1.Cells[i, 1].Text + "  " + this.spr80GD_Sheet1.Cells[i, 2].Text + "  " + this.spr80GD_Sheet1.Cells[i, 3].Text + "  " + this.spr80GD_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 6].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 7].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 8].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[i, 9].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            bookInitializer.MoveToBookmark("totCash80D");
            bookInitializer.InsertText(this.txtCashDonationd.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("totOther80D");
            bookInitializer.InsertText(this.txtOthDonationD.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("totDonation80D");
            bookInitializer.InsertText(this.txtAmtDonationD.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("totEligible80D");
            bookInitializer.InsertText(this.txtELgAmtDonationD.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("tot80GCash");
            bookInitializer.InsertText(this.txtTotalCashDonat80G.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("tot80GOther");
            bookInitializer.InsertText(this.txtTotalOthDonat80G.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("tot80GTot");
            bookInitializer.InsertText(this.txtTotalDonat80G.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("tot80GEligible");
            bookInitializer.InsertText(this.txtTotEligibleDonat80G.Text).ApplyCharacterFormat(CharacterFormat);
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.spr80GGC_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 4;
                IWTable table = wordDocument.Sections[0].Tables[41];
                if (i < Math.Round((double)(this.spr80GGC_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[i, 3].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[i, 6].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            bookInitializer.MoveToBookmark("Sch80GGCCash");
            bookInitializer.InsertText(this.txt80GGCCash.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80GGCOther");
            bookInitializer.InsertText(this.txt80GGCOther.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80GGCTotal");
            bookInitializer.InsertText(this.txt80GGCTotal.Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Sch80GGCEligible");
            bookInitializer.InsertText(this.txt80GGCeligibleamt.Text).ApplyCharacterFormat(CharacterFormat);
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.spr80DD_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 3;
                IWTable table = wordDocument.Sections[0].Tables[43];
                if (i < Math.Round((double)(this.spr80DD_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[i, 3].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[i, 6].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 8]).AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[i, 7].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.spr80U_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 3;
                IWTable table = wordDocument.Sections[0].Tables[44];
                if (i < Math.Round((double)(this.spr80U_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.spr80U_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.spr80U_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.spr80U_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.spr80U_Sheet1.Cells[i, 3].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.spr80U_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            bookInitializer.MoveToBookmark("HRAWP");
            bookInitializer.InsertText(this.sprHRACalculation_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("HRARecd");
            bookInitializer.InsertText(this.sprHRACalculation_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("HRARentPaid");
            bookInitializer.InsertText(this.sprHRACalculation_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Salary171");
            bookInitializer.InsertText(this.sprHRACalculation_Sheet1.Cells[3, 1].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Bsalary");
            bookInitializer.InsertText(this.sprHRACalculation_Sheet1.Cells[4, 1].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("DearAllwnc");
            bookInitializer.InsertText(this.sprHRACalculation_Sheet1.Cells[5, 1].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Salary10per");
            bookInitializer.InsertText(this.sprHRACalculation_Sheet1.Cells[6, 1].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("Salary4050per");
            bookInitializer.InsertText(this.sprHRACalculation_Sheet1.Cells[7, 1].Text).ApplyCharacterFormat(CharacterFormat);
            bookInitializer.MoveToBookmark("HRAAllow");
            bookInitializer.InsertText(this.sprHRACalculation_Sheet1.Cells[8, 1].Text).ApplyCharacterFormat(CharacterFormat);
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.spr80CDetails_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 2;
                IWTable table = wordDocument.Sections[0].Tables[46];
                if (i < Math.Round((double)(this.spr80CDetails_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.spr80CDetails_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.spr80CDetails_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 2;
                IWTable table = wordDocument.Sections[0].Tables[47];
                if (i < Math.Round((double)(this.spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.spr80DHealthIns1a_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph()
                                             .AppendText(this.spr80DHealthIns1a_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.spr80DHealthIns1a_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 2;
                IWTable table = wordDocument.Sections[0].Tables[48];
                if (i < Math.Round((double)(this.spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.spr80DHealthIns1b_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph()
                                             .AppendText(this.spr80DHealthIns1b_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.spr80DHealthIns1b_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 2;
                IWTable table = wordDocument.Sections[0].Tables[49];
                if (i < Math.Round((double)(this.spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.spr80DHealthIns2a_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph()
                                             .AppendText(this.spr80DHealthIns2a_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.spr80DHealthIns2a_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 2;
                IWTable table = wordDocument.Sections[0].Tables[50];
                if (i < Math.Round((double)(this.spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.spr80DHealthIns2b_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph()
                                             .AppendText(this.spr80DHealthIns2b_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.spr80DHealthIns2b_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.sprHPInterest_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 2;
                IWTable table = wordDocument.Sections[0].Tables[51];
                if (i < Math.Round((double)(this.sprHPInterest_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[i, 3].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[i, 6].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.sprInt80E_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 2;
                IWTable table = wordDocument.Sections[0].Tables[52];
                if (i < Math.Round((double)(this.sprInt80E_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[i, 3].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[i, 6].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.sprInt80EE_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 2;
                IWTable table = wordDocument.Sections[0].Tables[53];
                if (i < Math.Round((double)(this.sprInt80EE_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[i, 3].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[i, 6].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            bookInitializer.MoveToBookmark("StampValue80EEA");
            bookInitializer.InsertText(this.txt80EEAStampValue.Text).ApplyCharacterFormat(CharacterFormat);
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.sprInt80EEA_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 3;
                IWTable table = wordDocument.Sections[0].Tables[54];
                if (i < Math.Round((double)(this.sprInt80EEA_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[i, 3].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[i, 6].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            tableRow = 0;
            lastRow = (short)Math.Round((double)(this.sprInt80EEB_Sheet1.NonEmptyRowCount - 1));
            i = 0;
            while (i <= lastRow)
            {
                tableRow = i + 2;
                IWTable table = wordDocument.Sections[0].Tables[55];
                if (i < Math.Round((double)(this.sprInt80EEB_Sheet1.NonEmptyRowCount - 1)))
                {
                    table.AddRow(true, true);
                }
                int serialNo = (int)Math.Round((double)unchecked(i + 1));
                ((WTextBody)table[tableRow, 0]).AddParagraph().AppendText(serialNo.ToString()).ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 1]).AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[i, 0].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 2]).AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[i, 1].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 3]).AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[i, 2].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 4]).AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[i, 3].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 5]).AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[i, 4].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 6]).AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[i, 5].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 7]).AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[i, 6].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                ((WTextBody)table[tableRow, 8]).AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[i, 7].Text)
                                             .ApplyCharacterFormat(CharacterFormat);
                unchecked
                {
                    ++i;
                }
            }
            if (this.chkprintdate.Checked)
            {
                bookInitializer.MoveToBookmark("FooterPrintdate");
                bookInitializer.InsertText("Printed by GalreRen-" + DateTime.Now.ToString()).ApplyCharacterFormat(CharacterFormat);
            }
        
            wordDocument.Save(Application.StartupPath + "\\ITRWord\\" + this.txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY.ToString() + ".docx");
            if (this.chkPDF.Checked)
            {
                TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + this.txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY.ToString());
            }
            else
            {
                Process.Start(Application.StartupPath + "\\ITRWord\\" + this.txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY.ToString() + ".docx");
            }
            this.Cursor = System.Windows.Forms.Cursors.Default;
        }
}
}
