namespace ElveTra
{
    using Microsoft.VisualBasic.CompilerServices;
    using Microsoft.VisualBasic;
    using System;
    using System.Diagnostics;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR4_26 : System.Windows.Forms.Form
    {
        private void WordITRPreview()
        {
            this.Cursor = Cursors.WaitCursor;
            if (Operators.CompareString(this.txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
                this.Cursor = Cursors.Default;
            }
            else
            {
                Syncfusion.DocIO.DLS.WordDocument doc = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + "\\Report\\ITR4-26", Syncfusion.DocIO.FormatType.Docx);
                Syncfusion.DocIO.DLS.BookmarksNavigator bookmarksNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(doc);
                Syncfusion.DocIO.DLS.WCharacterFormat charFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(doc); // Create new character style
                Syncfusion.DocIO.DLS.WCharacterFormat charFormat1 = new Syncfusion.DocIO.DLS.WCharacterFormat(doc); // Create new character style
                                                                                                                    // Set values in character format
                charFormat.Bold = true;
                charFormat.FontSize = 9;
                charFormat.FontName = "Times New Roman";
                string strAssessee = this.txtFirstName.Text;
                if (Operators.CompareString(this.txtMiddleName.Text, "", false) != 0)
                {
                    strAssessee = strAssessee + " " + this.txtMiddleName.Text;
                }

                if (Operators.CompareString(this.txtLastName.Text, "", false) != 0)
                {
                    strAssessee = strAssessee + " " + this.txtLastName.Text;
                }

                bookmarksNavigator.MoveToBookmark("FooterName");
                bookmarksNavigator.InsertText(strAssessee + " " + TPITRMod1.strAY).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIFirst");
                bookmarksNavigator.InsertText(this.txtFirstName.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIMidd");
                bookmarksNavigator.InsertText(this.txtMiddleName.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PILast");
                bookmarksNavigator.InsertText(this.txtLastName.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIPAN");
                bookmarksNavigator.InsertText(this.txtPAN.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIDOB");
                bookmarksNavigator.InsertText(this.mskDOB.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIFlat");
                bookmarksNavigator.InsertText(this.txtAddress1.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIPremises");
                bookmarksNavigator.InsertText(this.txtAddress2.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIRoad");
                bookmarksNavigator.InsertText(this.txtAddress3.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIArea");
                bookmarksNavigator.InsertText(this.txtAddress4.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PICity");
                bookmarksNavigator.InsertText(this.txtCity.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PICountry");
                bookmarksNavigator.InsertText(this.cboCountry.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIState");
                bookmarksNavigator.InsertText(this.cboState.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIPIN");
                bookmarksNavigator.InsertText(this.txtPIN.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("secAddYN");
                bookmarksNavigator.InsertText(this.cboSecAdd.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIFlat1");
                bookmarksNavigator.InsertText(this.txtSecAddress1.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIPremises1");
                bookmarksNavigator.InsertText(this.txtSecAddress2.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIRoad1");
                bookmarksNavigator.InsertText(this.txtSecAddress3.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIArea1");
                bookmarksNavigator.InsertText(this.txtSecAddress4.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PICity1");
                bookmarksNavigator.InsertText(this.txtCity1.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PICountry1");
                bookmarksNavigator.InsertText(this.cboCountry1.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIState1");
                bookmarksNavigator.InsertText(this.cboState1.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIPIN1");
                bookmarksNavigator.InsertText(this.txtPIN1.Text).ApplyCharacterFormat(charFormat);
                if (this.cboEmployerCategory.SelectedIndex == 0)
                {
                    bookmarksNavigator.MoveToBookmark("PIGovt");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else if (this.cboEmployerCategory.SelectedIndex == 1)
                {
                    bookmarksNavigator.MoveToBookmark("PISGovt");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else if (this.cboEmployerCategory.SelectedIndex == 2)
                {
                    bookmarksNavigator.MoveToBookmark("PIPSU");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else if (this.cboEmployerCategory.SelectedIndex == 3)
                {
                    bookmarksNavigator.MoveToBookmark("PIPensionersCG");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else if (this.cboEmployerCategory.SelectedIndex == 4)
                {
                    bookmarksNavigator.MoveToBookmark("PIPensionersSG");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else if (this.cboEmployerCategory.SelectedIndex == 5)
                {
                    bookmarksNavigator.MoveToBookmark("PIPensionersPSU");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else if (this.cboEmployerCategory.SelectedIndex == 6)
                {
                    bookmarksNavigator.MoveToBookmark("PIPensionersOTH");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else if (this.cboEmployerCategory.SelectedIndex == 7)
                {
                    bookmarksNavigator.MoveToBookmark("PIOther");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else if (this.cboEmployerCategory.SelectedIndex == 8)
                {
                    bookmarksNavigator.MoveToBookmark("PINA");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                if (Operators.CompareString(this.cboSevenProvo.Text, "Yes", false) == 0)
                {
                    bookmarksNavigator.MoveToBookmark("incomeunder139Yes");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else if (Operators.CompareString(this.cboSevenProvo.Text, "No", false) == 0)
                {
                    bookmarksNavigator.MoveToBookmark("incomeunder139No");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                if (Operators.CompareString(this.cboDiposited1Crore.Text, "Yes", false) == 0)
                {
                    bookmarksNavigator.MoveToBookmark("exceed1croreYes");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                    bookmarksNavigator.MoveToBookmark("amount1");
                    bookmarksNavigator.InsertText(this.txtDiposited1Crore.Text).ApplyCharacterFormat(charFormat);
                }
                else if (Operators.CompareString(this.cboDiposited1Crore.Text, "No", false) == 0)
                {
                    bookmarksNavigator.MoveToBookmark("exceed1croreNo");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                if (Operators.CompareString(this.cboTravelExpenses.Text, "Yes", false) == 0)
                {
                    bookmarksNavigator.MoveToBookmark("exceed2lakhsYes");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                    bookmarksNavigator.MoveToBookmark("amount2");
                    bookmarksNavigator.InsertText(this.txtTravelExpenses.Text).ApplyCharacterFormat(charFormat);
                }
                else if (Operators.CompareString(this.cboTravelExpenses.Text, "No", false) == 0)
                {
                    bookmarksNavigator.MoveToBookmark("exceed2lakhsNo");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                if (Operators.CompareString(this.cboElectric.Text, "Yes", false) == 0)
                {
                    bookmarksNavigator.MoveToBookmark("exceed1lakhYes");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                    bookmarksNavigator.MoveToBookmark("amount3");
                    bookmarksNavigator.InsertText(this.txtElectric.Text).ApplyCharacterFormat(charFormat);
                }
                else if (Operators.CompareString(this.cboElectric.Text, "No", false) == 0)
                {
                    bookmarksNavigator.MoveToBookmark("exceed1lakhNo");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                if (Operators.CompareString(this.cboAsseseeRepFlg.Text, "Yes", false) == 0)
                {
                    bookmarksNavigator.MoveToBookmark("RepresentativeYes");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                    bookmarksNavigator.MoveToBookmark("repName");
                    bookmarksNavigator.InsertText(this.txtReprName.Text).ApplyCharacterFormat(charFormat);
                    bookmarksNavigator.MoveToBookmark("repEmail");
                    bookmarksNavigator.InsertText(this.txtReprEmail.Text).ApplyCharacterFormat(charFormat);
                    bookmarksNavigator.MoveToBookmark("repMobno");
                    bookmarksNavigator.InsertText(this.txtReprMobile.Text).ApplyCharacterFormat(charFormat);
                }
                else if (Operators.CompareString(this.cboAsseseeRepFlg.Text, "No", false) == 0)
                {
                    bookmarksNavigator.MoveToBookmark("RepresentativeNo");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                switch (this.cboSeniorCitizenFlag.Text ?? "")
                {
                    case "Yes":
                        {
                            bookmarksNavigator.MoveToBookmark("Sch80D1Y");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }

                    case "No":
                        {
                            bookmarksNavigator.MoveToBookmark("Sch80D1N");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }

                    case "Not claiming for Self/ Family":
                        {
                            bookmarksNavigator.MoveToBookmark("Sch80D1NotClaim");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }
                }
                switch (this.cboParentsSeniorCitizenFlag.Text ?? "")
                {
                    case "Yes":
                        {
                            bookmarksNavigator.MoveToBookmark("Sch80D2Y");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }

                    case "No":
                        {
                            bookmarksNavigator.MoveToBookmark("Sch80D2N");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }

                    case "Not claiming for Parents":
                        {
                            bookmarksNavigator.MoveToBookmark("Sch80D2NotClaim");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }
                }
                bookmarksNavigator.MoveToBookmark("Sch80D1a");
                bookmarksNavigator.InsertText(this.txtSelfAndFamily.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D1ai");
                bookmarksNavigator.InsertText(this.txtHealthInsPremSlfFam.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D1aii");
                bookmarksNavigator.InsertText(this.txtPrevHlthChckUpSlfFam.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D1b");
                bookmarksNavigator.InsertText(this.txtSelfAndFamilySeniorCitizen.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D1bi");
                bookmarksNavigator.InsertText(this.txtHlthInsPremSlfFamSrCtzn.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D1bii");
                bookmarksNavigator.InsertText(this.txtPrevHlthChckUpSlfFamSrCtzn.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D1biii");
                bookmarksNavigator.InsertText(this.txtMedicalExpSlfFamSrCtzn.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D2a");
                bookmarksNavigator.InsertText(this.txtParents.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D2ai");
                bookmarksNavigator.InsertText(this.txtHlthInsPremParents.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D2aii");
                bookmarksNavigator.InsertText(this.txtPrevHlthChckUpParents.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D2b");
                bookmarksNavigator.InsertText(this.txtParentsSeniorCitizen.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D2bi");
                bookmarksNavigator.InsertText(this.txtHlthInsPremParentsSrCtzn.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D2bii");
                bookmarksNavigator.InsertText(this.txtPrevHlthChckUpParentsSrCtzn.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D2biii");
                bookmarksNavigator.InsertText(this.txtMedicalExpParentsSrCtzn.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Sch80D3");
                bookmarksNavigator.InsertText(this.txtEligibleAmountOfDedn.Text).ApplyCharacterFormat(charFormat);
                if (this.cboStatus.SelectedIndex == 0)
                {
                    bookmarksNavigator.MoveToBookmark("PII");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else if (this.cboStatus.SelectedIndex == 1)
                {
                    bookmarksNavigator.MoveToBookmark("PIH");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else
                {
                    bookmarksNavigator.MoveToBookmark("PIF");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                bookmarksNavigator.MoveToBookmark("PIEmail");
                bookmarksNavigator.InsertText(this.txtEmail.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIEmail1");
                bookmarksNavigator.InsertText(this.txtEmailAddressSec.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PISTD");
                bookmarksNavigator.InsertText(this.txtSTDCode.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIPhone");
                bookmarksNavigator.InsertText(this.txtPhoneNo.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIMob2");
                bookmarksNavigator.InsertText(this.txtMobileNo2.Text).ApplyCharacterFormat(charFormat);
                switch (this.cboReturnCode.Text ?? "")
                {
                    case "11-Before due date-139(1)":
                        {
                            bookmarksNavigator.MoveToBookmark("PIReturnField1");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }

                    case "12-After due date-139(4)":
                        {
                            bookmarksNavigator.MoveToBookmark("PIReturnField2");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }

                    case "13-In Response to Notice-u/s 142(1)":
                        {
                            bookmarksNavigator.MoveToBookmark("PIReturnField5");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }

                    case "14-In Response to Notice-u/s 148":
                        {
                            bookmarksNavigator.MoveToBookmark("PIReturnField6");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }

                    case "15-u/s 153A":
                        {
                            bookmarksNavigator.MoveToBookmark("PIReturnField9");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }

                    case "16-Response to Notice-u/s 153A/153C":
                        {
                            bookmarksNavigator.MoveToBookmark("PIReturnField8");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }

                    case "17-Revised Return-139(5)":
                        {
                            bookmarksNavigator.MoveToBookmark("PIReturnField3");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }

                    case "18-Response to Notice-u/s 139(9)":
                        {
                            bookmarksNavigator.MoveToBookmark("PIReturnField4");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }

                    case "20-u/s 119(2)(b)":
                        {
                            bookmarksNavigator.MoveToBookmark("PIReturnField7");
                            bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                            break;
                        }
                }
                bookmarksNavigator.MoveToBookmark("PIReceiptNo");
                bookmarksNavigator.InsertText(this.txtAcknowNo.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("ITRDueDate");
                bookmarksNavigator.InsertText(this.cboITRDueDate.Text).ApplyCharacterFormat(charFormat);
                if (this.cboOutNewTax.SelectedIndex == 0) // Yes
                {
                    bookmarksNavigator.MoveToBookmark("NewTaxRegimeYes");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else // No
                {
                    bookmarksNavigator.MoveToBookmark("NewTaxRegimeNo");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                bookmarksNavigator.MoveToBookmark("NewTaxRegimeAckNo");
                bookmarksNavigator.InsertText(this.txtForm10IEAAckNo.Text).ApplyCharacterFormat(charFormat);
                if (this.cbo1.SelectedIndex == 0) // Yes
                {
                    bookmarksNavigator.MoveToBookmark("NewTaxRegimeYes1");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else // No
                {
                    bookmarksNavigator.MoveToBookmark("NewTaxRegimeNo1");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                bookmarksNavigator.MoveToBookmark("NewTaxRegimeAckNo1");
                bookmarksNavigator.InsertText(this.txtForm10IEAAckNo1.Text).ApplyCharacterFormat(charFormat);
                if (this.cbo2.SelectedIndex == 0) // Yes
                {
                    bookmarksNavigator.MoveToBookmark("NewTaxRegimeYes2");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else // No
                {
                    bookmarksNavigator.MoveToBookmark("NewTaxRegimeNo2");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                bookmarksNavigator.MoveToBookmark("NewTaxRegimeAckNo2");
                bookmarksNavigator.InsertText(this.mskForm10IEADate2.Text + "  " + this.txtForm10IEAAckNo2.Text).ApplyCharacterFormat(charFormat);
                if (this.cbo3.SelectedIndex == 0) // Yes
                {
                    bookmarksNavigator.MoveToBookmark("NewTaxRegimeYes3");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else // No
                {
                    bookmarksNavigator.MoveToBookmark("NewTaxRegimeNo3");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                bookmarksNavigator.MoveToBookmark("NewTaxRegimeAckNo3");
                bookmarksNavigator.InsertText(this.mskForm10IEADate3.Text + "  " + this.txtForm10IEAAckNo3.Text).ApplyCharacterFormat(charFormat);
                if (Operators.CompareString(this.cboclauseiv7provisio139i.Text, "Yes", false) == 0)
                {
                    bookmarksNavigator.MoveToBookmark("clauseiv7provisio139iYes");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }
                else if (Operators.CompareString(this.cboclauseiv7provisio139i.Text, "No", false) == 0)
                {
                    bookmarksNavigator.MoveToBookmark("clauseiv7provisio139iNo");
                    bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                }

                bookmarksNavigator.MoveToBookmark("DateOfFilingOriReturn");
                bookmarksNavigator.InsertText(this.txtRetDate.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("DateOfResponse");
                bookmarksNavigator.InsertText(this.mskNoticeDate.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PIAadhaar");
                bookmarksNavigator.InsertText(Operators.CompareString(this.txtAadharNo.Text, "", false) != 0 ? this.txtAadharNo.Text : "").ApplyCharacterFormat(charFormat);
                //Part B
                bookmarksNavigator.MoveToBookmark("PartB1");
                bookmarksNavigator.InsertText(this.txtBusinessIncome.Text).ApplyCharacterFormat(charFormat);
                //Part B - Sch Salary
                bookmarksNavigator.MoveToBookmark("SalGross");
                bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(this.txtSal.Text) + Conversion.Val(this.txtSalLieu.Text) + Conversion.Val(this.txtSalPer.Text))).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SalIncome");
                bookmarksNavigator.InsertText(this.txtSal.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SalPer");
                bookmarksNavigator.InsertText(this.txtSalPer.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SalProfit");
                bookmarksNavigator.InsertText(this.txtSalLieu.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SalAllow");
                bookmarksNavigator.InsertText(this.txtSalAllow.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SalNet");
                bookmarksNavigator.InsertText(this.txtSalNet.Text).ApplyCharacterFormat(charFormat);

                short lSalAllowRef = 0;
                for (short iRow = 0; iRow <= (short)((sprSalAllowance_Sheet1.NonEmptyRowCount - 1)); iRow++)
                {
                    lSalAllowRef = (short)(iRow + 1);
                    Syncfusion.DocIO.DLS.IWTable docTable = doc.Sections[0].Tables[4];
                    docTable.AddRow(true, true);

                    docTable[(int)lSalAllowRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                    docTable[(int)lSalAllowRef, 1].AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                    docTable[(int)lSalAllowRef, 3].AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                }
                bookmarksNavigator.MoveToBookmark("SalDed16");
                bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(this.txtSal16iaDed.Text) + Conversion.Val(this.txtSal16iiDed.Text) + Conversion.Val(this.txtSal16iiiDed.Text))).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SalStdDed");
                bookmarksNavigator.InsertText(this.txtSal16iaDed.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SalEW");
                bookmarksNavigator.InsertText(this.txtSal16iiDed.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SalPT");
                bookmarksNavigator.InsertText(this.txtSal16iiiDed.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartB2");
                bookmarksNavigator.InsertText(this.txtSalIncome.Text).ApplyCharacterFormat(charFormat);

                //Part B - Sch House Prop
                short propertyRowNum = 0;
                short propertyTableRef = 0;
                short propertyNum = 0;
                for (short proCol = 1; proCol <= (short)((sprHouseProperty_Sheet1.NonEmptyColumnCount - 1)); proCol++)
                {
                    if (Operators.CompareString(sprHouseProperty_Sheet1.Cells[0, proCol].Text, "", false) != 0)
                    {
                        propertyRowNum = (short)(propertyRowNum + propertyTableRef);
                        propertyNum = 0;
                        Syncfusion.DocIO.DLS.IWTable propertyTable = doc.Sections[0].Tables[6];
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("Property " + proCol.ToString()).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("Address of property 1").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[0, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyTable[propertyRowNum + propertyNum, 2].AddParagraph().AppendText("Town/ City").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[1, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("State, PIN").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[2, proCol].Text + "," + sprHouseProperty_Sheet1.Cells[3, proCol].Text).ApplyCharacterFormat(charFormat);

                        // Is the property co-owned
                        propertyTable[propertyRowNum + propertyNum, 2].AddParagraph().AppendText(" Is the property co-owned").ApplyCharacterFormat(charFormat1);
                        if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, proCol].Value, "True", false)))
                        {
                            propertyTable[propertyRowNum + propertyNum, 3].AddParagraph().AppendText("Yes").ApplyCharacterFormat(charFormat);
                        }
                        else
                        {
                            propertyTable[propertyRowNum + propertyNum, 3].AddParagraph().AppendText("No").ApplyCharacterFormat(charFormat);
                        }
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        // Your percentage of share in the property (Fill 50 if share is 50%)
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("Your percentage of share in the property").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[5, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);

                        propertyTable.AddRow(true, true);
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("Name of Co-owner(s)").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText("PAN of Co-owner (s)").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 2].AddParagraph().AppendText("Aadhaar of Co-owner (s)").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 3].AddParagraph().AppendText("Percentage Share in Property").ApplyCharacterFormat(charFormat1);
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);

                        for (int iRow = 0, loopTo = this.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1; iRow <= loopTo; iRow++)
                        {
                            if (Conversions.ToDouble(sprITR2CoOwnerProp_Sheet1.Cells[iRow, 0].Text) == proCol)
                            {

                                propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                                propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                                propertyTable[propertyRowNum + propertyNum, 2].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                                propertyTable[propertyRowNum + propertyNum, 3].AddParagraph().AppendText(sprITR2CoOwnerProp_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                                propertyNum = (short)(propertyNum + 1);
                                propertyTable.AddRow(true, true);

                            }
                        }

                        // Type of Property
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("Type of Property").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[6, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);

                        // Tenant Details
                        propertyTable.AddRow(true, true);

                        for (int iRow = 0, loopTo1 = this.sprTenantDetails_Sheet1.NonEmptyRowCount - 1; iRow <= loopTo1; iRow++)
                        {
                            if (Conversions.ToDouble(sprTenantDetails_Sheet1.Cells[iRow, 0].Text) == proCol)
                            {
                                propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("Name(s) of Tenant (if let out)").ApplyCharacterFormat(charFormat1);
                                propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                                propertyTable[propertyRowNum + propertyNum, 2].AddParagraph().AppendText("PAN of Tenant(s)").ApplyCharacterFormat(charFormat1);
                                propertyTable[propertyRowNum + propertyNum, 3].AddParagraph().AppendText(sprTenantDetails_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                                propertyNum = (short)(propertyNum + 1);
                                propertyTable.AddRow(true, true);
                            }
                        }
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("A. Annual letable value or rent received").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[9, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyTable[propertyRowNum + propertyNum, 2].AddParagraph().AppendText("B. The amount of rent which cannot be realized").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[10, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("C. Tax paid to local authorities").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[11, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyTable[propertyRowNum + propertyNum, 2].AddParagraph().AppendText("D. Total (b + c)").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[12, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("E. Annual value (a – d)").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[13, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyTable[propertyRowNum + propertyNum, 2].AddParagraph().AppendText("F. Annual value of the property owned").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[14, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("G.30% of 1f").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[15, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyTable[propertyRowNum + propertyNum, 2].AddParagraph().AppendText("H. Interest payable on borrowed capital").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[16, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("I.Total (g + h)").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[17, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyTable[propertyRowNum + propertyNum, 2].AddParagraph().AppendText("J. Arrears/Unrealized Rent received during the year Less 30%").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 3].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[18, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("K.  Income from house property(F-I+J)").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[19, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("Country Name").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[20, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("ZIP Code)").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[21, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("Owner of the Property").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[22, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        propertyTable[propertyRowNum + propertyNum, 0].AddParagraph().AppendText("Owner of the others").ApplyCharacterFormat(charFormat1);
                        propertyTable[propertyRowNum + propertyNum, 1].AddParagraph().AppendText(sprHouseProperty_Sheet1.Cells[23, proCol].Text).ApplyCharacterFormat(charFormat);
                        propertyNum = (short)(propertyNum + 1);
                        propertyTable.AddRow(true, true);
                        propertyTableRef = propertyNum; // rowReference
                    }
                }
                bookmarksNavigator.MoveToBookmark("HPB3");
                bookmarksNavigator.InsertText(this.txtHousePropIncome.Text).ApplyCharacterFormat(charFormat);

                // Part B Other
                short iOther = 0;
                Syncfusion.DocIO.DLS.IWTable docTableOther;
                {
                    short loopTo2 = (short)((this.sprOS_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo2; iRow++)
                    {
                        iOther = (short)(iRow + 1);
                        docTableOther = doc.Sections[0].Tables[8];
                        if (iRow < (short)((this.sprOS_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTableOther.AddRow(true, true);
                        }

                        docTableOther[(int)iOther, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTableOther[(int)iOther, 1].AddParagraph().AppendText(this.sprOS_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                        docTableOther[(int)iOther, 2].AddParagraph().AppendText(this.sprOS_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                        docTableOther[(int)iOther, 3].AddParagraph().AppendText(this.sprOS_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                    }
                }
                bookmarksNavigator.MoveToBookmark("PartB4");
                bookmarksNavigator.InsertText(txtOtherIncom.Text).ApplyCharacterFormat(charFormat);
                // Separate 57iia income from other income
                bookmarksNavigator.MoveToBookmark("Ded57iia");
                bookmarksNavigator.InsertText(txtDed57iia.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartB5");
                bookmarksNavigator.InsertText(this.txtGrossTotalIncome.Text).ApplyCharacterFormat(charFormat);

                // Deductions
                {
                    var loopTo3 = this.sprDeduction_Sheet1.NonEmptyRowCount - 1;
                    for (int i = 0; i <= loopTo3; i++)
                    {
                        if (Operators.CompareString(this.sprDeduction_Sheet1.Cells[i, 0].Text, "", false) != 0)
                        {
                            string strBookmark = "";
                            switch (this.sprDeduction_Sheet1.Cells[i, 0].Text ?? "")
                            {
                                case "80C":
                                    {
                                        strBookmark = "PartC80C";
                                        break;
                                    }

                                case "80CCC":
                                    {
                                        strBookmark = "PartC80CCC";
                                        break;
                                    }

                                case "80CCDEmployeeOrSE":
                                    {
                                        strBookmark = "PartC80CCD1";
                                        break;
                                    }

                                case "80CCDEmployer":
                                    {
                                        strBookmark = "PartC80CCD2";
                                        break;
                                    }

                                case "80CCD1B":
                                    {
                                        strBookmark = "PartC80CCD1B";
                                        break;
                                    }

                                case "80D":
                                    {
                                        strBookmark = "PartC80D";
                                        break;
                                    }

                                case "80CCG":
                                    {
                                        strBookmark = "PartC80CCG";
                                        break;
                                    }

                                case "80DD":
                                    {
                                        strBookmark = "PartC80DD";
                                        break;
                                    }

                                case "80DDB":
                                    {
                                        strBookmark = "PartC80DDB";
                                        break;
                                    }

                                case "80E":
                                    {
                                        strBookmark = "PartC80E";
                                        break;
                                    }

                                case "80EE":
                                    {
                                        strBookmark = "PartC80EE";
                                        break;
                                    }

                                case "80G":
                                    {
                                        strBookmark = "PartC80G";
                                        break;
                                    }

                                case "80GG":
                                    {
                                        strBookmark = "PartC80GG";
                                        break;
                                    }

                                case "80GGC":
                                    {
                                        strBookmark = "PartC80GGC";
                                        break;
                                    }

                                case "80TTB":
                                    {
                                        strBookmark = "PartC80TTB";
                                        break;
                                    }

                                case "80TTA":
                                    {
                                        strBookmark = "PartC80TTA";
                                        break;
                                    }

                                case "80U":
                                    {
                                        strBookmark = "PartC80U";
                                        break;
                                    }

                                case "80EEA":
                                    {
                                        strBookmark = "PartC80EEA";
                                        break;
                                    }

                                case "80EEB":
                                    {
                                        strBookmark = "PartC80EEB";
                                        break;
                                    }
                            }

                            bookmarksNavigator.MoveToBookmark(strBookmark);
                            bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprDeduction_Sheet1.Cells[i, 2].Value)))).ApplyCharacterFormat(charFormat);
                        }
                    }
                }

                bookmarksNavigator.MoveToBookmark("PartCTotalDeduction");
                bookmarksNavigator.InsertText(this.txtTotalDeduction.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartCTotalIncome");
                bookmarksNavigator.InsertText(this.txtTotalIncome.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD1");
                bookmarksNavigator.InsertText(this.txtTaxPayableIncome.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD2");
                bookmarksNavigator.InsertText(this.txt87A.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD3");
                bookmarksNavigator.InsertText(this.txtTaxPayableAfterRebate.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD4");
                bookmarksNavigator.InsertText(this.txtEducationCess.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD5");
                bookmarksNavigator.InsertText(this.txtTaxPlusSCEduCess.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD6");
                bookmarksNavigator.InsertText(this.txtRelief89.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD7");
                bookmarksNavigator.InsertText(this.txtBalanceTaxPayable.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD8");
                bookmarksNavigator.InsertText(this.txtInterest234A.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD9");
                bookmarksNavigator.InsertText(this.txtInterest234B.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD10");
                bookmarksNavigator.InsertText(this.txtInterest234C.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Fee234F");
                bookmarksNavigator.InsertText(this.txtInterest234F.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD12");
                bookmarksNavigator.InsertText(this.txtTotTxplsIntrst.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD13");
                bookmarksNavigator.InsertText(this.txtAdvTaxPaid.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD14");
                bookmarksNavigator.InsertText(this.txtSATaxPaid.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD15");
                bookmarksNavigator.InsertText(this.txtTDSPaid.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD16");
                bookmarksNavigator.InsertText(this.txtTCSPaid.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD17");
                bookmarksNavigator.InsertText(this.txtTotalTaxPaid.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD18");
                bookmarksNavigator.InsertText(this.txtTaxPayable.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD19");
                bookmarksNavigator.InsertText(this.txtRefund.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PartD20");
                bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(this.txtExemptOth.Text))).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("LTCGTotalSale");
                bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(this.txtCGSale.Text))).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("LTCGTotalCost");
                bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(this.txtCGCost.Text))).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("LTCGSec112A");
                bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(this.txtLTCG112A.Text))).ApplyCharacterFormat(charFormat);
                // Schedule BA
                short lSchBARef = 0;
                if (this.sprSchBA_Sheet1.NonEmptyRowCount > 0)
                {
                    for (short iRow = 0; iRow <= (short)((this.sprSchBA_Sheet1.NonEmptyRowCount - 1)); iRow++)
                    {
                        lSchBARef = (short)(iRow + 2);
                        Syncfusion.DocIO.DLS.IWTable docTableSchBA = doc.Sections[0].Tables[14];
                        if (iRow < (short)((this.sprSchBA_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTableSchBA.AddRow(true, true);
                        }
                        docTableSchBA[(int)lSchBARef, 1].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTableSchBA[(int)lSchBARef, 2].AddParagraph().AppendText(this.sprSchBA_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                        docTableSchBA[(int)lSchBARef, 3].AddParagraph().AppendText(this.sprSchBA_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                        docTableSchBA[(int)lSchBARef, 4].AddParagraph().AppendText(this.sprSchBA_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                        docTableSchBA[(int)lSchBARef, 5].AddParagraph().AppendText(this.sprSchBA_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                        if (Operators.CompareString(this.sprSchBA_Sheet1.Cells[iRow, 4].Text, "Yes", false) == 0)
                        {
                            docTableSchBA[(int)lSchBARef, 6].AddParagraph().AppendText("√").ApplyCharacterFormat(charFormat);
                        }
                    }
                }
                bookmarksNavigator.MoveToBookmark("VerFullName");
                bookmarksNavigator.InsertText(this.txtFullName.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("VerFatherName");
                bookmarksNavigator.InsertText(this.txtFatherName.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("PAN");
                bookmarksNavigator.InsertText(this.txtVerificationPAN.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("VerPlace");
                bookmarksNavigator.InsertText(this.txtFormPlace.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("VerDate");
                bookmarksNavigator.InsertText(this.mskFormDate.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Capacity");
                bookmarksNavigator.InsertText(this.cboCapacity.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("TRPName");
                bookmarksNavigator.InsertText(this.txtNameOfTRP.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("TRPAmount");
                bookmarksNavigator.InsertText(this.txtTRPAmount.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("TRPNo");
                bookmarksNavigator.InsertText(this.txtTRPIDNo.Text).ApplyCharacterFormat(charFormat);

                // Schedule BP
                // 44AD,44ADA- Business
                short s44AD = 1;
                short s44ADA = 1;
                short s44AE = 1;
                if (this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
                {
                    for (short iRow = 0; iRow <= (short)((this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1)); iRow++)
                    {
                        if (Operators.CompareString(this.sprNatureOfBusiness_Sheet1.Cells[iRow, 3].Text, "44AD", false) == 0)
                        {
                            Syncfusion.DocIO.DLS.IWTable docTable44AD = doc.Sections[0].Tables[16];
                            if (s44AD > 1)
                            {
                                docTable44AD.AddRow(true, true);
                            }
                            docTable44AD[(int)s44AD, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                            docTable44AD[(int)s44AD, 1].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                            docTable44AD[(int)s44AD, 2].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                            docTable44AD[(int)s44AD, 3].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                            s44AD = (short)(s44AD + 1);
                        }
                    }
                }
                if (this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
                {
                    for (short iRow = 0; iRow <= (short)((this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1)); iRow++)
                    {
                        if (Operators.CompareString(this.sprNatureOfBusiness_Sheet1.Cells[iRow, 3].Text, "44ADA", false) == 0)
                        {
                            Syncfusion.DocIO.DLS.IWTable docTable44ADA = doc.Sections[0].Tables[18];
                            if (s44ADA > 1)
                            {
                                docTable44ADA.AddRow(true, true);
                            }
                            docTable44ADA[(int)s44ADA, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                            docTable44ADA[(int)s44ADA, 1].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                            docTable44ADA[(int)s44ADA, 2].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                            docTable44ADA[(int)s44ADA, 3].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                            s44ADA = (short)(s44ADA + 1);
                        }
                    }
                }
                if (this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount > 0)
                {
                    for (short iRow = 0; iRow <= (short)((this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount - 1)); iRow++)
                    {
                        if (Operators.CompareString(this.sprNatureOfBusiness_Sheet1.Cells[iRow, 3].Text, "44AE", false) == 0)
                        {
                            Syncfusion.DocIO.DLS.IWTable docTable44AE = doc.Sections[0].Tables[20];
                            if (s44AE > 1)
                            {
                                docTable44AE.AddRow(true, true);
                            }
                            docTable44AE[(int)s44AE, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                            docTable44AE[(int)s44AE, 1].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                            docTable44AE[(int)s44AE, 2].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                            docTable44AE[(int)s44AE, 3].AddParagraph().AppendText(sprNatureOfBusiness_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                            s44AE = (short)(s44AE + 1);
                        }
                    }
                }

                // 44AE- Vehicles
                short i44AE = 0;
                {
                    var loopTo4 = (short)((this.spr44AE_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo4; iRow++)
                    {
                        i44AE = (short)(iRow + 2);
                        Syncfusion.DocIO.DLS.IWTable docTable44AE = doc.Sections[0].Tables[21];
                        if (iRow < (short)((this.spr44AE_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTable44AE.AddRow(true, true);
                        }

                        docTable44AE[(int)i44AE, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTable44AE[(int)i44AE, 1].AddParagraph().AppendText(this.spr44AE_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                        docTable44AE[(int)i44AE, 2].AddParagraph().AppendText(this.spr44AE_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                        docTable44AE[(int)i44AE, 3].AddParagraph().AppendText(this.spr44AE_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                        docTable44AE[(int)i44AE, 4].AddParagraph().AppendText(this.spr44AE_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                        docTable44AE[(int)i44AE, 5].AddParagraph().AppendText(this.spr44AE_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                    }
                }

                bookmarksNavigator.MoveToBookmark("SchBPE1a");
                bookmarksNavigator.InsertText(txtGTOaccount.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE1b");
                bookmarksNavigator.InsertText(txtGTOCash.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE1c");
                bookmarksNavigator.InsertText(txtGTOother.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE2a");
                bookmarksNavigator.InsertText(this.txtGTO6Per.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE2b");
                bookmarksNavigator.InsertText(this.txtGTO8Per.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE2c");
                bookmarksNavigator.InsertText(this.txtTotal44AD.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE3");
                bookmarksNavigator.InsertText(this.txtGTO44ADA.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE3a");
                bookmarksNavigator.InsertText(this.txtGTO44ADAaccount.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE3b");
                bookmarksNavigator.InsertText(this.txtGTO44ADACash.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE3c");
                bookmarksNavigator.InsertText(this.txtGTO44ADAOther.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE4");
                bookmarksNavigator.InsertText(this.txt44ADA.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE5");
                bookmarksNavigator.InsertText(this.txtPIncFrmHVehicles.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE6");
                bookmarksNavigator.InsertText(this.txtSalaryInterestPaid.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE7");
                bookmarksNavigator.InsertText(this.txtTotal44AE.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE8");
                bookmarksNavigator.InsertText(this.txtTotalBP.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE11");
                bookmarksNavigator.InsertText(this.txtFinPartner.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE12");
                bookmarksNavigator.InsertText(this.txtFinSecured.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE13");
                bookmarksNavigator.InsertText(this.txtFinUnsecured.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE14");
                bookmarksNavigator.InsertText(this.txtFinAdvance.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE15");
                bookmarksNavigator.InsertText(this.txtFinSundryCre.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE16");
                bookmarksNavigator.InsertText(this.txtFinLia.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE17");
                bookmarksNavigator.InsertText(this.txtFinTotCapi.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE18");
                bookmarksNavigator.InsertText(this.txtFinFixed.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE18a");
                bookmarksNavigator.InsertText(this.txtFinInvest.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE19");
                bookmarksNavigator.InsertText(this.txtFinInventory.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE20");
                bookmarksNavigator.InsertText(this.txtFinDebtors.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE21");
                bookmarksNavigator.InsertText(this.txtFinBankBalance.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE22");
                bookmarksNavigator.InsertText(this.txtFinCash.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE23");
                bookmarksNavigator.InsertText(this.txtFinLoans.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE24");
                bookmarksNavigator.InsertText(this.txtFinOtherAsset.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("SchBPE25");
                bookmarksNavigator.InsertText(this.txtFinTotAsset.Text).ApplyCharacterFormat(charFormat);

                //Exempt Income
                short iEI = 0;
                {
                    var loopTo5 = (short)((this.sprExemptIncome_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo5; iRow++)
                    {
                        iEI = (short)(iRow + 1);
                        Syncfusion.DocIO.DLS.IWTable docTableEI = doc.Sections[0].Tables[12];
                        if (iRow < (short)((this.sprExemptIncome_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTableEI.AddRow(true, true);
                        }
                        docTableEI[(int)iEI, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTableEI[(int)iEI, 1].AddParagraph().AppendText(this.sprExemptIncome_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                        docTableEI[(int)iEI, 2].AddParagraph().AppendText(this.sprExemptIncome_Sheet1.Cells[iRow, 1].Text + " " + this.sprExemptIncome_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                        docTableEI[(int)iEI, 3].AddParagraph().AppendText(this.sprExemptIncome_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                    }
                }
                //Part E - Taxes Payment
                short lTpRef = 0;
                {
                    var loopTo6 = (short)((this.sprTaxPayment_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo6; iRow++)
                    {
                        lTpRef = (short)(iRow + 3);
                        Syncfusion.DocIO.DLS.IWTable docTableTp = doc.Sections[0].Tables[36];
                        if (iRow < (short)((this.sprTaxPayment_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTableTp.AddRow(true, true);
                        }
                        docTableTp[(int)lTpRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTableTp[(int)lTpRef, 1].AddParagraph().AppendText(this.sprTaxPayment_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                        docTableTp[(int)lTpRef, 2].AddParagraph().AppendText(this.sprTaxPayment_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                        docTableTp[(int)lTpRef, 3].AddParagraph().AppendText(this.sprTaxPayment_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                        docTableTp[(int)lTpRef, 4].AddParagraph().AppendText(this.sprTaxPayment_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                    }
                }
                // Part E - TCS
                short lTCSRef = 0;
                {
                    var loopTo7 = (short)((this.sprTCS_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo7; iRow++)
                    {
                        lTCSRef = (short)(iRow + 3);
                        Syncfusion.DocIO.DLS.IWTable docTableTCS = doc.Sections[0].Tables[37];
                        if (iRow < (short)((this.sprTCS_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTableTCS.AddRow(true, true);
                        }
                        docTableTCS[(int)lTCSRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTableTCS[(int)lTCSRef, 1].AddParagraph().AppendText(this.sprTCS_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                        docTableTCS[(int)lTCSRef, 2].AddParagraph().AppendText(this.sprTCS_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                        docTableTCS[(int)lTCSRef, 3].AddParagraph().AppendText(this.sprTCS_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                        docTableTCS[(int)lTCSRef, 4].AddParagraph().AppendText(this.sprTCS_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                        docTableTCS[(int)lTCSRef, 5].AddParagraph().AppendText(this.sprTCS_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                        docTableTCS[(int)lTCSRef, 6].AddParagraph().AppendText(this.sprTCS_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                    }
                }
                // Part E - TDS on Salary
                short lTDSSalRef = 0;
                {
                    var loopTo8 = (short)((this.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo8; iRow++)
                    {
                        lTDSSalRef = (short)(iRow + 3);
                        Syncfusion.DocIO.DLS.IWTable docTableTDSSal = doc.Sections[0].Tables[38];
                        if (iRow < (short)((this.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTableTDSSal.AddRow(true, true);
                        }
                        docTableTDSSal[(int)lTDSSalRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTableTDSSal[(int)lTDSSalRef, 1].AddParagraph().AppendText(this.sprTDSOnSalary_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                        docTableTDSSal[(int)lTDSSalRef, 2].AddParagraph().AppendText(this.sprTDSOnSalary_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                        docTableTDSSal[(int)lTDSSalRef, 3].AddParagraph().AppendText(this.sprTDSOnSalary_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                        docTableTDSSal[(int)lTDSSalRef, 4].AddParagraph().AppendText(this.sprTDSOnSalary_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                    }
                }
                // Part E - TDS on Other Than Salary
                short lTDSOthSalRef = 0;
                {
                    var loopTo9 = (short)((this.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo9; iRow++)
                    {
                        lTDSOthSalRef = (short)(iRow + 4);
                        Syncfusion.DocIO.DLS.IWTable docTableTDSOthSal = doc.Sections[0].Tables[39];
                        if (iRow < (short)((this.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTableTDSOthSal.AddRow(true, true);
                        }
                        docTableTDSOthSal[(int)lTDSOthSalRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTableTDSOthSal[(int)lTDSOthSalRef, 1].AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                        docTableTDSOthSal[(int)lTDSOthSalRef, 2].AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                        docTableTDSOthSal[(int)lTDSOthSalRef, 3].AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                        docTableTDSOthSal[(int)lTDSOthSalRef, 4].AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                        docTableTDSOthSal[(int)lTDSOthSalRef, 5].AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                        docTableTDSOthSal[(int)lTDSOthSalRef, 6].AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                        docTableTDSOthSal[(int)lTDSOthSalRef, 7].AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[iRow, 6].Text).ApplyCharacterFormat(charFormat);
                        docTableTDSOthSal[(int)lTDSOthSalRef, 8].AddParagraph().AppendText(this.sprTDSOnOthThanSal_Sheet1.Cells[iRow, 7].Text).ApplyCharacterFormat(charFormat);
                    }
                }
                // Part E - 26QC
                short l26QCRef = 0;
                {
                    var loopTo10 = (short)((this.sprTDS26QC_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo10; iRow++)
                    {
                        l26QCRef = (short)(iRow + 4);
                        Syncfusion.DocIO.DLS.IWTable docTable26QC = doc.Sections[0].Tables[40];
                        if (iRow < (short)((this.sprTDS26QC_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTable26QC.AddRow(true, true);
                        }
                        docTable26QC[(int)l26QCRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTable26QC[(int)l26QCRef, 1].AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                        docTable26QC[(int)l26QCRef, 2].AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                        docTable26QC[(int)l26QCRef, 3].AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                        docTable26QC[(int)l26QCRef, 4].AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                        docTable26QC[(int)l26QCRef, 5].AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                        docTable26QC[(int)l26QCRef, 6].AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[iRow, 6].Text).ApplyCharacterFormat(charFormat);
                        docTable26QC[(int)l26QCRef, 7].AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[iRow, 7].Text).ApplyCharacterFormat(charFormat);
                        docTable26QC[(int)l26QCRef, 8].AddParagraph().AppendText(this.sprTDS26QC_Sheet1.Cells[iRow, 8].Text).ApplyCharacterFormat(charFormat);
                    }
                }

                // OS Of Cash and Accrual
                bookmarksNavigator.MoveToBookmark("Div156");
                bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Div166");
                bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 2].Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Div169");
                bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 3].Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Div1612");
                bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 4].Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Div163");
                bookmarksNavigator.InsertText(sprOSAccruDtls_Sheet1.Cells[0, 5].Text).ApplyCharacterFormat(charFormat);

                //GST
                short lGSTRef = 0;
                {
                    var loopTo11 = (short)((this.sprGST_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo11; iRow++)
                    {
                        lGSTRef = (short)(iRow + 2);
                        Syncfusion.DocIO.DLS.IWTable docTableGST = doc.Sections[0].Tables[23];
                        if (iRow < (short)((this.sprGST_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTableGST.AddRow(true, true);
                        }

                        docTableGST[(int)lGSTRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTableGST[(int)lGSTRef, 1].AddParagraph().AppendText(this.sprGST_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                        docTableGST[(int)lGSTRef, 2].AddParagraph().AppendText(this.sprGST_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                    }
                }

                // 80GA
                short l80GARef = 0;
                {
                    var loopTo12 = (short)((this.spr80GA_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo12; iRow++)
                    {
                        l80GARef = (short)(iRow + 3);
                        Syncfusion.DocIO.DLS.IWTable docTable80GA = doc.Sections[0].Tables[27];
                        if (iRow < (short)((this.spr80GA_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTable80GA.AddRow(true, true);
                        }

                        docTable80GA[(int)l80GARef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTable80GA[(int)l80GARef, 1].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[iRow, 0].Text + "  " + this.spr80GA_Sheet1.Cells[iRow, 1].Text + "  " + this.spr80GA_Sheet1.Cells[iRow, 2].Text + "  " + this.spr80GA_Sheet1.Cells[iRow, 3].Text + "  " + this.spr80GA_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                        docTable80GA[(int)l80GARef, 2].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                        docTable80GA[(int)l80GARef, 3].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[iRow, 6].Text).ApplyCharacterFormat(charFormat);
                        docTable80GA[(int)l80GARef, 4].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[iRow, 7].Text).ApplyCharacterFormat(charFormat);
                        docTable80GA[(int)l80GARef, 5].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[iRow, 8].Text).ApplyCharacterFormat(charFormat);
                        docTable80GA[(int)l80GARef, 6].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[iRow, 9].Text).ApplyCharacterFormat(charFormat);
                        docTable80GA[(int)l80GARef, 7].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[iRow, 10].Text).ApplyCharacterFormat(charFormat);
                        docTable80GA[(int)l80GARef, 8].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[iRow, 11].Text).ApplyCharacterFormat(charFormat);
                        docTable80GA[(int)l80GARef, 9].AddParagraph().AppendText(this.spr80GA_Sheet1.Cells[iRow, 12].Text).ApplyCharacterFormat(charFormat);
                    }
                }
                bookmarksNavigator.MoveToBookmark("totCash80A");
                bookmarksNavigator.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("totOther80A");
                bookmarksNavigator.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("totDonation80A");
                bookmarksNavigator.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("totEligible80A");
                bookmarksNavigator.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(charFormat);


                // 80GB
                short l80GBRef = 0;
                {
                    var loopTo13 = (short)((this.spr80GB_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo13; iRow++)
                    {
                        l80GBRef = (short)(iRow + 3);
                        Syncfusion.DocIO.DLS.IWTable docTable80GB = doc.Sections[0].Tables[29];
                        if (iRow < (short)((this.spr80GB_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTable80GB.AddRow(true, true);
                        }

                        docTable80GB[(int)l80GBRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTable80GB[(int)l80GBRef, 1].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[iRow, 0].Text + "  " + this.spr80GB_Sheet1.Cells[iRow, 1].Text + "  " + this.spr80GB_Sheet1.Cells[iRow, 2].Text + "  " + this.spr80GB_Sheet1.Cells[iRow, 3].Text + "  " + this.spr80GB_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                        docTable80GB[(int)l80GBRef, 2].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                        docTable80GB[(int)l80GBRef, 3].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[iRow, 6].Text).ApplyCharacterFormat(charFormat);
                        docTable80GB[(int)l80GBRef, 4].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[iRow, 7].Text).ApplyCharacterFormat(charFormat);
                        docTable80GB[(int)l80GBRef, 5].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[iRow, 8].Text).ApplyCharacterFormat(charFormat);
                        docTable80GB[(int)l80GBRef, 6].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[iRow, 9].Text).ApplyCharacterFormat(charFormat);
                        docTable80GB[(int)l80GBRef, 7].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[iRow, 10].Text).ApplyCharacterFormat(charFormat);
                        docTable80GB[(int)l80GBRef, 8].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[iRow, 11].Text).ApplyCharacterFormat(charFormat);
                        docTable80GB[(int)l80GBRef, 9].AddParagraph().AppendText(this.spr80GB_Sheet1.Cells[iRow, 12].Text).ApplyCharacterFormat(charFormat);
                    }
                }
                bookmarksNavigator.MoveToBookmark("totCash80B");
                bookmarksNavigator.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("totOther80B");
                bookmarksNavigator.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("totDonation80B");
                bookmarksNavigator.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("totEligible80B");
                bookmarksNavigator.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(charFormat);

                // 80GC
                short l80GCRef = 0;
                {
                    var loopTo14 = (short)((this.spr80GC_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo14; iRow++)
                    {
                        l80GCRef = (short)(iRow + 3);
                        Syncfusion.DocIO.DLS.IWTable docTable80GC = doc.Sections[0].Tables[31];
                        if (iRow < (short)((this.spr80GC_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTable80GC.AddRow(true, true);
                        }

                        docTable80GC[(int)l80GCRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTable80GC[(int)l80GCRef, 1].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[iRow, 0].Text + "  " + this.spr80GC_Sheet1.Cells[iRow, 1].Text + "  " + this.spr80GC_Sheet1.Cells[iRow, 2].Text + "  " + this.spr80GC_Sheet1.Cells[iRow, 3].Text + "  " + this.spr80GC_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                        docTable80GC[(int)l80GCRef, 2].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                        docTable80GC[(int)l80GCRef, 3].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[iRow, 6].Text).ApplyCharacterFormat(charFormat);
                        docTable80GC[(int)l80GCRef, 4].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[iRow, 7].Text).ApplyCharacterFormat(charFormat);
                        docTable80GC[(int)l80GCRef, 5].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[iRow, 8].Text).ApplyCharacterFormat(charFormat);
                        docTable80GC[(int)l80GCRef, 6].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[iRow, 9].Text).ApplyCharacterFormat(charFormat);
                        docTable80GC[(int)l80GCRef, 7].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[iRow, 10].Text).ApplyCharacterFormat(charFormat);
                        docTable80GC[(int)l80GCRef, 8].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[iRow, 11].Text).ApplyCharacterFormat(charFormat);
                        docTable80GC[(int)l80GCRef, 9].AddParagraph().AppendText(this.spr80GC_Sheet1.Cells[iRow, 12].Text).ApplyCharacterFormat(charFormat);
                    }
                }
                bookmarksNavigator.MoveToBookmark("totCash80C");
                bookmarksNavigator.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("totOther80C");
                bookmarksNavigator.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("totDonation80C");
                bookmarksNavigator.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("totEligible80C");
                bookmarksNavigator.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(charFormat);


                // 80GD
                short l80GDRef = 0;
                {
                    var loopTo15 = (short)((this.spr80GD_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo15; iRow++)
                    {
                        l80GDRef = (short)(iRow + 3);
                        Syncfusion.DocIO.DLS.IWTable docTable80GD = doc.Sections[0].Tables[33];
                        if (iRow < (short)((this.spr80GD_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTable80GD.AddRow(true, true);
                        }

                        docTable80GD[(int)l80GDRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTable80GD[(int)l80GDRef, 1].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[iRow, 0].Text + "  " + this.spr80GD_Sheet1.Cells[iRow, 1].Text + "  " + this.spr80GD_Sheet1.Cells[iRow, 2].Text + "  " + this.spr80GD_Sheet1.Cells[iRow, 3].Text + "  " + this.spr80GD_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                        docTable80GD[(int)l80GDRef, 2].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                        docTable80GD[(int)l80GDRef, 3].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[iRow, 6].Text).ApplyCharacterFormat(charFormat);
                        docTable80GD[(int)l80GDRef, 4].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[iRow, 7].Text).ApplyCharacterFormat(charFormat);
                        docTable80GD[(int)l80GDRef, 5].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[iRow, 8].Text).ApplyCharacterFormat(charFormat);
                        docTable80GD[(int)l80GDRef, 6].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[iRow, 9].Text).ApplyCharacterFormat(charFormat);
                        docTable80GD[(int)l80GDRef, 7].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[iRow, 10].Text).ApplyCharacterFormat(charFormat);
                        docTable80GD[(int)l80GDRef, 8].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[iRow, 11].Text).ApplyCharacterFormat(charFormat);
                        docTable80GD[(int)l80GDRef, 9].AddParagraph().AppendText(this.spr80GD_Sheet1.Cells[iRow, 12].Text).ApplyCharacterFormat(charFormat);
                    }
                }
                bookmarksNavigator.MoveToBookmark("totCash80D");
                bookmarksNavigator.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("totOther80D");
                bookmarksNavigator.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("totDonation80D");
                bookmarksNavigator.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("totEligible80D");
                bookmarksNavigator.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("tot80GCash");
                bookmarksNavigator.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("tot80GOther");
                bookmarksNavigator.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("tot80GTot");
                bookmarksNavigator.InsertText(txtTotalDonat80G.Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("tot80GEligible");
                bookmarksNavigator.InsertText(txtTotEligibleDonat80G.Text).ApplyCharacterFormat(charFormat);


                // 80GGC
                short l80GGCRef = 0;
                {
                    var loopTo16 = (short)((this.spr80GGC_Sheet1.NonEmptyRowCount - 1));
                    for (short iRow = 0; iRow <= loopTo16; iRow++)
                    {
                        l80GGCRef = (short)(iRow + 4);
                        Syncfusion.DocIO.DLS.IWTable docTable80GGC = doc.Sections[0].Tables[43];
                        if (iRow < (short)((this.spr80GGC_Sheet1.NonEmptyRowCount - 1)))
                        {
                            docTable80GGC.AddRow(true, true);
                        }

                        docTable80GGC[(int)l80GGCRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                        docTable80GGC[(int)l80GGCRef, 1].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                        docTable80GGC[(int)l80GGCRef, 2].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                        docTable80GGC[(int)l80GGCRef, 3].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                        docTable80GGC[(int)l80GGCRef, 4].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                        docTable80GGC[(int)l80GGCRef, 5].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                        docTable80GGC[(int)l80GGCRef, 6].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                        docTable80GGC[(int)l80GGCRef, 7].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[iRow, 6].Text).ApplyCharacterFormat(charFormat);
                        docTable80GGC[(int)l80GGCRef, 8].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[iRow, 7].Text).ApplyCharacterFormat(charFormat);
                        docTable80GGC[(int)l80GGCRef, 9].AddParagraph().AppendText(this.spr80GGC_Sheet1.Cells[iRow, 8].Text).ApplyCharacterFormat(charFormat);
                    }
                    bookmarksNavigator.MoveToBookmark("Sch80GGCCash");
                    bookmarksNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(charFormat);
                    bookmarksNavigator.MoveToBookmark("Sch80GGCOther");
                    bookmarksNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(charFormat);
                    bookmarksNavigator.MoveToBookmark("Sch80GGCTotal");
                    bookmarksNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(charFormat);
                    bookmarksNavigator.MoveToBookmark("Sch80GGCEligible");
                    bookmarksNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(charFormat);
                }

                // 80DD
                {
                    short l80DDRef = 0;
                    {
                        var loopTo17 = (short)((this.spr80DD_Sheet1.NonEmptyRowCount - 1));
                        for (short iRow = 0; iRow <= loopTo17; iRow++)
                        {
                            l80DDRef = (short)(iRow + 3);
                            Syncfusion.DocIO.DLS.IWTable docTable80DD = doc.Sections[0].Tables[45];
                            if (iRow < (short)((this.spr80DD_Sheet1.NonEmptyRowCount - 1)))
                            {
                                docTable80DD.AddRow(true, true);
                            }

                            docTable80DD[(int)l80DDRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                            docTable80DD[(int)l80DDRef, 1].AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                            docTable80DD[(int)l80DDRef, 2].AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                            docTable80DD[(int)l80DDRef, 3].AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                            docTable80DD[(int)l80DDRef, 4].AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                            docTable80DD[(int)l80DDRef, 5].AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                            docTable80DD[(int)l80DDRef, 6].AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                            docTable80DD[(int)l80DDRef, 7].AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[iRow, 6].Text).ApplyCharacterFormat(charFormat);
                            docTable80DD[(int)l80DDRef, 8].AddParagraph().AppendText(this.spr80DD_Sheet1.Cells[iRow, 7].Text).ApplyCharacterFormat(charFormat);
                        }
                    }
                }

                // 80U
                {
                    short l80URef = 0;
                    {
                        var loopTo18 = (short)((this.spr80U_Sheet1.NonEmptyRowCount - 1));
                        for (short iRow = 0; iRow <= loopTo18; iRow++)
                        {
                            l80URef = (short)(iRow + 3);
                            Syncfusion.DocIO.DLS.IWTable docTable80U = doc.Sections[0].Tables[46];
                            if (iRow < (short)((this.spr80U_Sheet1.NonEmptyRowCount - 1)))
                            {
                                docTable80U.AddRow(true, true);
                            }

                            docTable80U[(int)l80URef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                            docTable80U[(int)l80URef, 1].AddParagraph().AppendText(this.spr80U_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                            docTable80U[(int)l80URef, 2].AddParagraph().AppendText(this.spr80U_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                            docTable80U[(int)l80URef, 3].AddParagraph().AppendText(this.spr80U_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                            docTable80U[(int)l80URef, 4].AddParagraph().AppendText(this.spr80U_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                            docTable80U[(int)l80URef, 5].AddParagraph().AppendText(this.spr80U_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                        }
                    }
                }

                // HRA
                bookmarksNavigator.MoveToBookmark("HRAWP");
                bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("HRARecd");
                bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("HRARentPaid");
                bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Salary171");
                bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[3, 1].Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Bsalary");
                bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[4, 1].Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("DearAllwnc");
                bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[5, 1].Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Salary10per");
                bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[6, 1].Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("Salary4050per");
                bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[7, 1].Text).ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("HRAAllow");
                bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[8, 1].Text).ApplyCharacterFormat(charFormat);
                // 80CCD
                {
                    short l80CCDRef = 0;
                    {
                        var loopTo19 = (short)((this.spr80CDetails_Sheet1.NonEmptyRowCount - 1));
                        for (short iRow = 0; iRow <= loopTo19; iRow++)
                        {
                            l80CCDRef = (short)(iRow + 2);
                            Syncfusion.DocIO.DLS.IWTable docTable80CCD = doc.Sections[0].Tables[48];
                            if (iRow < (short)((this.spr80CDetails_Sheet1.NonEmptyRowCount - 1)))
                            {
                                docTable80CCD.AddRow(true, true);
                            }

                            docTable80CCD[(int)l80CCDRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                            docTable80CCD[(int)l80CCDRef, 1].AddParagraph().AppendText(this.spr80CDetails_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                            docTable80CCD[(int)l80CCDRef, 2].AddParagraph().AppendText(this.spr80CDetails_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                        }
                    }

                    // 80DHealthIns

                    short l80DHealthInsRef = 0;
                    {
                        var loopTo20 = (short)((this.spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1));
                        for (short iRow = 0; iRow <= loopTo20; iRow++)
                        {
                            l80DHealthInsRef = (short)(iRow + 2);
                            Syncfusion.DocIO.DLS.IWTable docTable80DHealthIns = doc.Sections[0].Tables[49];
                            if (iRow < (short)((this.spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1)))
                            {
                                docTable80DHealthIns.AddRow(true, true);
                            }

                            docTable80DHealthIns[(int)l80DHealthInsRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                            docTable80DHealthIns[(int)l80DHealthInsRef, 1].AddParagraph().AppendText(this.spr80DHealthIns1a_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                            docTable80DHealthIns[(int)l80DHealthInsRef, 2].AddParagraph().AppendText(this.spr80DHealthIns1a_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                            docTable80DHealthIns[(int)l80DHealthInsRef, 3].AddParagraph().AppendText(this.spr80DHealthIns1a_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                        }
                    }
                    {
                        {
                            var loopTo21 = (short)((this.spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1));
                            for (short iRow = 0; iRow <= loopTo21; iRow++)
                            {
                                l80DHealthInsRef = (short)(iRow + 2);
                                Syncfusion.DocIO.DLS.IWTable docTable80DHealthIns = doc.Sections[0].Tables[50];
                                if (iRow < (short)((this.spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1)))
                                {
                                    docTable80DHealthIns.AddRow(true, true);
                                }

                                docTable80DHealthIns[(int)l80DHealthInsRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                                docTable80DHealthIns[(int)l80DHealthInsRef, 1].AddParagraph().AppendText(this.spr80DHealthIns1b_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                                docTable80DHealthIns[(int)l80DHealthInsRef, 2].AddParagraph().AppendText(this.spr80DHealthIns1b_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                                docTable80DHealthIns[(int)l80DHealthInsRef, 3].AddParagraph().AppendText(this.spr80DHealthIns1b_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                            }
                        }

                        {
                            {
                                var loopTo22 = (short)((this.spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1));
                                for (short iRow = 0; iRow <= loopTo22; iRow++)
                                {
                                    l80DHealthInsRef = (short)(iRow + 2);
                                    Syncfusion.DocIO.DLS.IWTable docTable80DHealthIns = doc.Sections[0].Tables[51];
                                    if (iRow < (short)((this.spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1)))
                                    {
                                        docTable80DHealthIns.AddRow(true, true);
                                    }

                                    docTable80DHealthIns[(int)l80DHealthInsRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                                    docTable80DHealthIns[(int)l80DHealthInsRef, 1].AddParagraph().AppendText(this.spr80DHealthIns2a_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                                    docTable80DHealthIns[(int)l80DHealthInsRef, 2].AddParagraph().AppendText(this.spr80DHealthIns2a_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                                    docTable80DHealthIns[(int)l80DHealthInsRef, 3].AddParagraph().AppendText(this.spr80DHealthIns2a_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                                }
                            }
                        }
                        {
                            {
                                var loopTo23 = (short)((this.spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1));
                                for (short iRow = 0; iRow <= loopTo23; iRow++)
                                {
                                    l80DHealthInsRef = (short)(iRow + 2);
                                    Syncfusion.DocIO.DLS.IWTable docTable80DHealthIns = doc.Sections[0].Tables[52];
                                    if (iRow < (short)((this.spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1)))
                                    {
                                        docTable80DHealthIns.AddRow(true, true);
                                    }

                                    docTable80DHealthIns[(int)l80DHealthInsRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                                    docTable80DHealthIns[(int)l80DHealthInsRef, 1].AddParagraph().AppendText(this.spr80DHealthIns2b_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                                    docTable80DHealthIns[(int)l80DHealthInsRef, 2].AddParagraph().AppendText(this.spr80DHealthIns2b_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                                    docTable80DHealthIns[(int)l80DHealthInsRef, 3].AddParagraph().AppendText(this.spr80DHealthIns2b_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                                }
                            }
                        }

                        // HP Interest
                        {
                            short lHPIntRef = 0;
                            {
                                var loopTo24 = (short)((this.sprHPInterest_Sheet1.NonEmptyRowCount - 1));
                                for (short iRow = 0; iRow <= loopTo24; iRow++)
                                {
                                    lHPIntRef = (short)(iRow + 2);
                                    Syncfusion.DocIO.DLS.IWTable docTableHPInt24 = doc.Sections[0].Tables[53];
                                    if (iRow < (short)((this.sprHPInterest_Sheet1.NonEmptyRowCount - 1)))
                                    {
                                        docTableHPInt24.AddRow(true, true);
                                    }

                                    docTableHPInt24[(int)lHPIntRef, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                                    docTableHPInt24[(int)lHPIntRef, 1].AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                                    docTableHPInt24[(int)lHPIntRef, 2].AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                                    docTableHPInt24[(int)lHPIntRef, 3].AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                                    docTableHPInt24[(int)lHPIntRef, 4].AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                                    docTableHPInt24[(int)lHPIntRef, 5].AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                                    docTableHPInt24[(int)lHPIntRef, 6].AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                                    docTableHPInt24[(int)lHPIntRef, 7].AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[iRow, 6].Text).ApplyCharacterFormat(charFormat);
                                    docTableHPInt24[(int)lHPIntRef, 8].AddParagraph().AppendText(this.sprHPInterest_Sheet1.Cells[iRow, 7].Text).ApplyCharacterFormat(charFormat);
                                }
                                short lchapterVIARef80E = 0;
                                {
                                    var loopTo25 = (short)((this.sprInt80E_Sheet1.NonEmptyRowCount - 1));
                                    for (short iRow = 0; iRow <= loopTo25; iRow++)
                                    {
                                        lchapterVIARef80E = (short)(iRow + 2);
                                        Syncfusion.DocIO.DLS.IWTable doctableInt80E = doc.Sections[0].Tables[54];
                                        if (iRow < (short)((this.sprInt80E_Sheet1.NonEmptyRowCount - 1)))
                                        {
                                            doctableInt80E.AddRow(true, true);
                                        }

                                        doctableInt80E[(int)lchapterVIARef80E, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                                        doctableInt80E[(int)lchapterVIARef80E, 1].AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80E[(int)lchapterVIARef80E, 2].AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80E[(int)lchapterVIARef80E, 3].AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80E[(int)lchapterVIARef80E, 4].AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80E[(int)lchapterVIARef80E, 5].AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80E[(int)lchapterVIARef80E, 6].AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80E[(int)lchapterVIARef80E, 7].AddParagraph().AppendText(this.sprInt80E_Sheet1.Cells[iRow, 6].Text).ApplyCharacterFormat(charFormat);
                                    }
                                }

                                // 80EE
                                short lchapterVIARef80EE = 0;
                                {
                                    var loopTo26 = (short)((this.sprInt80EE_Sheet1.NonEmptyRowCount - 1));
                                    for (short iRow = 0; iRow <= loopTo26; iRow++)
                                    {
                                        lchapterVIARef80EE = (short)(iRow + 2);
                                        Syncfusion.DocIO.DLS.IWTable doctableInt80EE = doc.Sections[0].Tables[55];
                                        if (iRow < (short)((this.sprInt80EE_Sheet1.NonEmptyRowCount - 1)))
                                        {
                                            doctableInt80EE.AddRow(true, true);
                                        }

                                        doctableInt80EE[(int)lchapterVIARef80EE, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                                        doctableInt80EE[(int)lchapterVIARef80EE, 1].AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EE[(int)lchapterVIARef80EE, 2].AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EE[(int)lchapterVIARef80EE, 3].AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EE[(int)lchapterVIARef80EE, 4].AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EE[(int)lchapterVIARef80EE, 5].AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EE[(int)lchapterVIARef80EE, 6].AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EE[(int)lchapterVIARef80EE, 7].AddParagraph().AppendText(this.sprInt80EE_Sheet1.Cells[iRow, 6].Text).ApplyCharacterFormat(charFormat);
                                    }
                                }

                                bookmarksNavigator.MoveToBookmark("StampValue80EEA");
                                bookmarksNavigator.InsertText(txt80EEAStampValue.Text).ApplyCharacterFormat(charFormat);
                                // 80EEA
                                short lchapterVIARef80EEA = 0;
                                {
                                    var loopTo27 = (short)((this.sprInt80EEA_Sheet1.NonEmptyRowCount - 1));
                                    for (short iRow = 0; iRow <= loopTo27; iRow++)
                                    {
                                        lchapterVIARef80EEA = (short)(iRow + 3);
                                        Syncfusion.DocIO.DLS.IWTable doctableInt80EEA = doc.Sections[0].Tables[56];
                                        if (iRow < (short)((this.sprInt80EEA_Sheet1.NonEmptyRowCount - 1)))
                                        {
                                            doctableInt80EEA.AddRow(true, true);
                                        }

                                        doctableInt80EEA[(int)lchapterVIARef80EEA, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEA[(int)lchapterVIARef80EEA, 1].AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEA[(int)lchapterVIARef80EEA, 2].AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEA[(int)lchapterVIARef80EEA, 3].AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEA[(int)lchapterVIARef80EEA, 4].AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEA[(int)lchapterVIARef80EEA, 5].AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEA[(int)lchapterVIARef80EEA, 6].AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEA[(int)lchapterVIARef80EEA, 7].AddParagraph().AppendText(this.sprInt80EEA_Sheet1.Cells[iRow, 6].Text).ApplyCharacterFormat(charFormat);
                                    }
                                }

                                // 80EEB
                                short lchapterVIARef80EEB = 0;
                                {
                                    var loopTo28 = (short)((this.sprInt80EEB_Sheet1.NonEmptyRowCount - 1));
                                    for (short iRow = 0; iRow <= loopTo28; iRow++)
                                    {
                                        lchapterVIARef80EEB = (short)(iRow + 2);
                                        Syncfusion.DocIO.DLS.IWTable doctableInt80EEB = doc.Sections[0].Tables[57];
                                        if (iRow < (short)((this.sprInt80EEB_Sheet1.NonEmptyRowCount - 1)))
                                        {
                                            doctableInt80EEB.AddRow(true, true);
                                        }

                                        doctableInt80EEB[(int)lchapterVIARef80EEB, 0].AddParagraph().AppendText((iRow + 1).ToString()).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEB[(int)lchapterVIARef80EEB, 1].AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[iRow, 0].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEB[(int)lchapterVIARef80EEB, 2].AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[iRow, 1].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEB[(int)lchapterVIARef80EEB, 3].AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[iRow, 2].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEB[(int)lchapterVIARef80EEB, 4].AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[iRow, 3].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEB[(int)lchapterVIARef80EEB, 5].AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[iRow, 4].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEB[(int)lchapterVIARef80EEB, 6].AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[iRow, 5].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEB[(int)lchapterVIARef80EEB, 7].AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[iRow, 6].Text).ApplyCharacterFormat(charFormat);
                                        doctableInt80EEB[(int)lchapterVIARef80EEB, 8].AddParagraph().AppendText(this.sprInt80EEB_Sheet1.Cells[iRow, 7].Text).ApplyCharacterFormat(charFormat);
                                    }
                                    if (chkprintdate.Checked)
                                    {
                                        bookmarksNavigator.MoveToBookmark("FooterPrintdate");
                                        bookmarksNavigator.InsertText("Printed by GalreRen-" + DateTime.Now.ToString()).ApplyCharacterFormat(charFormat);
                                    }


                                    doc.Save(Application.StartupPath + @"\ITRWord\" + this.txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY.ToString() + ".docx");
                                    if (chkPDF.Checked)
                                    {
                                        TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + this.txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY.ToString());
                                    }
                                    else
                                    {
                                        Process.Start(Application.StartupPath + @"\ITRWord\" + this.txtPAN.Text + "ITR4 AY " + TPITRMod1.strAY.ToString() + ".docx");
                                    }


                                    this.Cursor = Cursors.Default;

                                }
                            }
                        }
                    }
                }
            }
        }
    }

}
