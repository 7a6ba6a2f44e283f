using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System;
using System.Diagnostics;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_24 : Form
    {
        private void WordPrintBySyncfusion()
        {
            bool flag = Operators.CompareString(this.txtPAN.Text, "", false) == 0;
            if (flag)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly, null);
            }
            else
            {
                this.Cursor = Cursors.WaitCursor;
                string text = Application.StartupPath + "\\Report\\ITR2-24";
                WordDocument word = new WordDocument(text, FormatType.Docx);
                BookmarksNavigator bookmarkNavigator = new BookmarksNavigator(word);
                WCharacterFormat characterformat = new WCharacterFormat(word);
                WCharacterFormat wcharacterFormat = new WCharacterFormat(word);
                characterformat.Bold = true;
                characterformat.FontSize = 9f;
                characterformat.FontName = "Times New Roman";
                wcharacterFormat.Bold = false;
                wcharacterFormat.FontSize = 9f;
                wcharacterFormat.FontName = "Times New Roman";
                this.WordGeneralInfo(ref bookmarkNavigator, ref characterformat, ref word);
                this.WordSalary_HP(ref bookmarkNavigator, ref characterformat, ref word, ref wcharacterFormat);
                this.WordCG(ref bookmarkNavigator, ref characterformat, ref word);
                this.WordOS(ref bookmarkNavigator, ref characterformat, ref word);
                this.WordCYLA_BFLA_CFL(ref bookmarkNavigator, ref characterformat, ref word);
                this.WordVIA(ref bookmarkNavigator, ref characterformat, ref word);
                this.Word80G_GGA(ref bookmarkNavigator, ref characterformat, ref word);
                this.WordAMT_SI_SPI_PTI(ref bookmarkNavigator, ref characterformat, ref word);
                this.WordFSI_TR(ref bookmarkNavigator, ref characterformat, ref word);
                this.Word5A_AL(ref bookmarkNavigator, ref characterformat, ref word);
                this.WordBTI_BTII(ref bookmarkNavigator, ref characterformat, ref word);
                this.WordIT_TDS(ref bookmarkNavigator, ref characterformat, ref word);
                this.WordFA(ref bookmarkNavigator, ref characterformat, ref word);
                this.Word112A_115AD(ref bookmarkNavigator, ref characterformat, ref word);
                bool flag2 = this.chkprintdate.Checked;
                if (flag2)
                {
                    bookmarkNavigator.MoveToBookmark("FooterPrintdate");
                    bookmarkNavigator.InsertText("Printed by GalreRen-" + DateTime.Now.ToString()).ApplyCharacterFormat(characterformat);
                }
                word.Save(Application.StartupPath + "\\ITRWord\\" + this.txtPAN.Text.ToString() + "ITR2 AY " + TPITRMod1.strAY.ToString() + ".docx");
                bool flag3 = this.chkPDF.Checked;
                if (flag3)
                {
                    TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + this.txtPAN.Text.ToString() + "ITR2 AY " + TPITRMod1.strAY.ToString());
                }
                else
                {
                    Process.Start(Application.StartupPath + "\\ITRWord\\" + this.txtPAN.Text.ToString() + "ITR2 AY " + TPITRMod1.strAY.ToString() + ".docx");
                }
                this.Cursor = Cursors.Default;
            }
        }

        private void WordGeneralInfo(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            string text = this.txtFirstName.Text;
            bool flag = Operators.CompareString(this.txtMiddleName.Text, "", false) != 0;
            if (flag)
            {
                text = text + " " + this.txtMiddleName.Text;
            }
            bool flag2 = Operators.CompareString(this.txtLastName.Text, "", false) != 0;
            if (flag2)
            {
                text = text + " " + this.txtLastName.Text;
            }
            bookmarkNavigator.MoveToBookmark("strFooter");
            bookmarkNavigator.InsertText(text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIFirst");
            bookmarkNavigator.InsertText(this.txtFirstName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIMidd");
            bookmarkNavigator.InsertText(this.txtMiddleName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PILast");
            bookmarkNavigator.InsertText(this.txtLastName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIPAN");
            bookmarkNavigator.InsertText(this.txtPAN.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIFlat");
            bookmarkNavigator.InsertText(this.txtAddress1.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIPremises");
            bookmarkNavigator.InsertText(this.txtAddress2.Text).ApplyCharacterFormat(characterformat);
            bool flag3 = this.cboStatus.SelectedIndex == 0;
            if (flag3)
            {
                bookmarkNavigator.MoveToBookmark("PII");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("PIH");
                bookmarkNavigator.InsertText("").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("PIH");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                bookmarkNavigator.MoveToBookmark("PII");
                bookmarkNavigator.InsertText("").ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("PIRoad");
            bookmarkNavigator.InsertText(this.txtAddress3.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIArea");
            bookmarkNavigator.InsertText(this.txtAddress4.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PICity");
            bookmarkNavigator.InsertText(this.txtCity.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PICountry");
            bookmarkNavigator.InsertText(this.cboCountry.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIState");
            bookmarkNavigator.InsertText(this.cboState.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIPIN");
            bookmarkNavigator.InsertText(this.txtPIN.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PISTD");
            bookmarkNavigator.InsertText(this.txtSTDCode.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIPhone");
            bookmarkNavigator.InsertText(this.txtPhoneNo.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIMob1");
            bookmarkNavigator.InsertText(this.txtMobileNo1.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIMob2");
            bookmarkNavigator.InsertText(this.txtMobileNo2.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIEmail1");
            bookmarkNavigator.InsertText(this.txtEmail1.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIEmail2");
            bookmarkNavigator.InsertText(this.txtEmail2.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIDOB");
            bookmarkNavigator.InsertText(this.mskDOB.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIAdhar");
            bookmarkNavigator.InsertText(this.txtAadharNo.Text).ApplyCharacterFormat(characterformat);
            bool flag4 = Operators.CompareString(this.cboReturnCode.Text, "11-On or Before due date-139(1)", false) == 0;
            if (flag4)
            {
                bookmarkNavigator.MoveToBookmark("PIReturnField1");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bool flag5 = Operators.CompareString(this.cboReturnCode.Text, "12-After due date-139(4)", false) == 0;
                if (flag5)
                {
                    bookmarkNavigator.MoveToBookmark("PIReturnField2");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }
                else
                {
                    bool flag6 = Operators.CompareString(this.cboReturnCode.Text, "13-In Response to Notice-u/s 142(1)", false) == 0;
                    if (flag6)
                    {
                        bookmarkNavigator.MoveToBookmark("PIReturnField6");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    }
                    else
                    {
                        bool flag7 = Operators.CompareString(this.cboReturnCode.Text, "14-In Response to Notice-u/s 148", false) == 0;
                        if (flag7)
                        {
                            bookmarkNavigator.MoveToBookmark("PIReturnField7");
                            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        }
                        else
                        {
                            bool flag8 = Operators.CompareString(this.cboReturnCode.Text, "16-Response to Notice-u/s 153C r/w153A", false) == 0;
                            if (flag8)
                            {
                                bookmarkNavigator.MoveToBookmark("PIReturnField8");
                                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                            }
                            else
                            {
                                bool flag9 = Operators.CompareString(this.cboReturnCode.Text, "17-Revised Return-139(5)", false) == 0;
                                if (flag9)
                                {
                                    bookmarkNavigator.MoveToBookmark("PIReturnField3");
                                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                                }
                                else
                                {
                                    bool flag10 = Operators.CompareString(this.cboReturnCode.Text, "18-Response to Notice-u/s 139(9)", false) == 0;
                                    if (flag10)
                                    {
                                        bookmarkNavigator.MoveToBookmark("PIReturnField5");
                                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                                    }
                                    else
                                    {
                                        bool flag11 = Operators.CompareString(this.cboReturnCode.Text, "20-u/s 119(2)(b)", false) == 0;
                                        if (flag11)
                                        {
                                            bookmarkNavigator.MoveToBookmark("PIReturnField4");
                                            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                                        }
                                        else
                                        {
                                            bool flag12 = Operators.CompareString(this.cboReturnCode.Text, "19-Modified Return-92CD", false) == 0;
                                            if (flag12)
                                            {
                                                bookmarkNavigator.MoveToBookmark("PIReturnField9");
                                                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
            bookmarkNavigator.MoveToBookmark("PIReciptNo");
            bookmarkNavigator.InsertText(this.txtReceiptNo.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("NewRegime");
            bookmarkNavigator.InsertText(this.cboOutNewTax.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIRevisedDate");
            bookmarkNavigator.InsertText(this.mskRetDate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIResponceDate");
            bookmarkNavigator.InsertText(this.mskNoticeDate.Text).ApplyCharacterFormat(characterformat);
            bool flag13 = Operators.CompareString(this.cboStatus.Text, "HUF", false) == 0;
            if (flag13)
            {
                string text2 = this.cboResStatus.Text;
                bool flag14 = Operators.CompareString(text2, "Resident", false) == 0;
                if (flag14)
                {
                    bookmarkNavigator.MoveToBookmark("ResStatusResi");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }
                else
                {
                    bool flag15 = Operators.CompareString(text2, "Non-Resident", false) == 0;
                    if (flag15)
                    {
                        bookmarkNavigator.MoveToBookmark("ResStatusNonRes");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    }
                    else
                    {
                        bool flag16 = Operators.CompareString(text2, "R-NOR", false) == 0;
                        if (flag16)
                        {
                            bookmarkNavigator.MoveToBookmark("ResStatusRNOR");
                            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        }
                    }
                }
            }
            else
            {
                string text3 = this.cboResStatus.Text;
                bool flag17 = Operators.CompareString(text3, "Resident", false) == 0;
                if (flag17)
                {
                    bool flag18 = this.cboSubResident.SelectedIndex == 0;
                    if (flag18)
                    {
                        bookmarkNavigator.MoveToBookmark("PIRes1");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    }
                    else
                    {
                        bool flag19 = this.cboSubResident.SelectedIndex == 1;
                        if (flag19)
                        {
                            bookmarkNavigator.MoveToBookmark("PIRes2");
                            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        }
                    }
                }
                else
                {
                    bool flag20 = Operators.CompareString(text3, "Non-Resident", false) == 0;
                    if (flag20)
                    {
                        bookmarkNavigator.MoveToBookmark("PINonResident");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        bookmarkNavigator.MoveToBookmark("PINonResidentJuriOfresi");
                        bookmarkNavigator.InsertText(this.cboNonResJuri.Text).ApplyCharacterFormat(characterformat);
                        bookmarkNavigator.MoveToBookmark("PINonResidentTIN");
                        bookmarkNavigator.InsertText(this.txtNonResTIN.Text).ApplyCharacterFormat(characterformat);
                        bookmarkNavigator.MoveToBookmark("NonResiTotPriod");
                        bookmarkNavigator.InsertText(this.txtNonResPeriod.Text).ApplyCharacterFormat(characterformat);
                        bookmarkNavigator.MoveToBookmark("NonResiPreceYear");
                        bookmarkNavigator.InsertText(this.txtNonResTIN2.Text).ApplyCharacterFormat(characterformat);
                    }
                    else
                    {
                        bool flag21 = Operators.CompareString(text3, "R-NOR", false) == 0;
                        if (flag21)
                        {
                            bool flag22 = this.cboSubResident.SelectedIndex == 0;
                            if (flag22)
                            {
                                bookmarkNavigator.MoveToBookmark("PIRNOR1");
                                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                            }
                            else
                            {
                                bool flag23 = this.cboSubResident.SelectedIndex == 1;
                                if (flag23)
                                {
                                    bookmarkNavigator.MoveToBookmark("PIRNOR2");
                                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                                }
                            }
                        }
                    }
                }
            }
            bool flag24 = Operators.CompareString(this.cboBenefitUs115HFlg.Text, "Yes", false) == 0;
            if (flag24)
            {
                bookmarkNavigator.MoveToBookmark("PI115HYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("PI115HNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            bool flag25 = Operators.CompareString(this.cboFiiFpiFlag.Text, "Yes", false) == 0;
            if (flag25)
            {
                bookmarkNavigator.MoveToBookmark("PIFPIYesNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("PIFPIYesNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("PISEBIAckNo");
            bookmarkNavigator.InsertText(this.txtsebiRegnNo.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PILEINo");
            bookmarkNavigator.InsertText(this.txtLEINumber.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PILEIDate");
            bookmarkNavigator.InsertText(this.mskLEIDate.Text).ApplyCharacterFormat(characterformat);
            bool flag26 = this.cboCivilCode.SelectedIndex == 0;
            if (flag26)
            {
                bookmarkNavigator.MoveToBookmark("PIGovernedByYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("PIGovernedByNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("PIReprName");
            bookmarkNavigator.InsertText(this.txtReprName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIReprCap");
            bookmarkNavigator.InsertText(this.cboRepCapacity.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIReprAdd");
            bookmarkNavigator.InsertText(this.txtReprAddress.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIReprPAN");
            bookmarkNavigator.InsertText(this.mskReprPAN.Text).ApplyCharacterFormat(characterformat);
            bool flag27 = Operators.CompareString(this.cboRep.Text, "Yes", false) == 0;
            if (flag27)
            {
                bookmarkNavigator.MoveToBookmark("PIReturnYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("PIReturnNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            bool flag28 = this.sprDirector_Sheet1.NonEmptyRowCount > 0;
            if (flag28)
            {
                bookmarkNavigator.MoveToBookmark("PIhYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                WTable wtable = (WTable)document.Sections[0].Tables[2];
                int num = 0;
                int num2 = this.sprDirector_Sheet1.NonEmptyRowCount - 1;
                for (int i = num; i <= num2; i++)
                {
                    int num3 = i + 1;
                    bool flag29 = i < this.sprDirector_Sheet1.NonEmptyRowCount - 1;
                    if (flag29)
                    {
                        wtable.AddRow(true, true);
                    }
                    wtable[num3, 0].AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                    wtable[num3, 1].AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                    wtable[num3, 2].AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                    wtable[num3, 3].AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                    wtable[num3, 4].AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                }
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("PIhNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            bool flag30 = this.sprUnlisted_Sheet1.NonEmptyRowCount > 0;
            if (flag30)
            {
                bookmarkNavigator.MoveToBookmark("unlistedYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                WTable wtable2 = (WTable)document.Sections[0].Tables[3];
                int num4 = 0;
                int num5 = this.sprUnlisted_Sheet1.NonEmptyRowCount - 1;
                for (int j = num4; j <= num5; j++)
                {
                    int num6 = j + 4;
                    bool flag31 = j < this.sprUnlisted_Sheet1.NonEmptyRowCount - 1;
                    if (flag31)
                    {
                        wtable2.AddRow(true, true);
                    }
                    wtable2[num6, 1].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 0].Text + "(" + this.sprUnlisted_Sheet1.Cells[j, 1].Text + ")").ApplyCharacterFormat(characterformat);
                    wtable2[num6, 2].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                    wtable2[num6, 3].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
                    wtable2[num6, 4].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
                    wtable2[num6, 5].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 5].Text).ApplyCharacterFormat(characterformat);
                    wtable2[num6, 6].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 6].Text).ApplyCharacterFormat(characterformat);
                    wtable2[num6, 7].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 7].Text).ApplyCharacterFormat(characterformat);
                    wtable2[num6, 8].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 8].Text).ApplyCharacterFormat(characterformat);
                    wtable2[num6, 9].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 9].Text).ApplyCharacterFormat(characterformat);
                    wtable2[num6, 10].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 10].Text).ApplyCharacterFormat(characterformat);
                    wtable2[num6, 11].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 11].Text).ApplyCharacterFormat(characterformat);
                    wtable2[num6, 12].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 12].Text).ApplyCharacterFormat(characterformat);
                    wtable2[num6, 13].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 13].Text).ApplyCharacterFormat(characterformat);
                }
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("unlistedNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            bool flag32 = Operators.CompareString(this.cboSevenProvo.Text, "Yes", false) == 0;
            if (flag32)
            {
                bookmarkNavigator.MoveToBookmark("ReturnIncomeYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                bool flag33 = Operators.CompareString(this.cboDiposited1Crore.Text, "Yes", false) == 0;
                if (flag33)
                {
                    bookmarkNavigator.MoveToBookmark("OneCroreYes");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    bookmarkNavigator.MoveToBookmark("oneCroreAmt");
                    bookmarkNavigator.InsertText(this.txtDiposited1Crore.Text).ApplyCharacterFormat(characterformat);
                }
                else
                {
                    bookmarkNavigator.MoveToBookmark("OneCroreNo");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }
                bool flag34 = Operators.CompareString(this.cboTravelExpenses.Text, "yes", true) == 0;
                if (flag34)
                {
                    bookmarkNavigator.MoveToBookmark("twoLackYes");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    bookmarkNavigator.MoveToBookmark("twoLackAmt");
                    bookmarkNavigator.InsertText(this.txtTravelExpenses.Text).ApplyCharacterFormat(characterformat);
                }
                else
                {
                    bookmarkNavigator.MoveToBookmark("twoLackNo");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }
                bool flag35 = Operators.CompareString(this.cboElectric.Text, "Yes", false) == 0;
                if (flag35)
                {
                    bookmarkNavigator.MoveToBookmark("oneLackYes");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    bookmarkNavigator.MoveToBookmark("oneLackAmt");
                    bookmarkNavigator.InsertText(this.txtElectric.Text).ApplyCharacterFormat(characterformat);
                }
                else
                {
                    bookmarkNavigator.MoveToBookmark("oneLackNo");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("ReturnIncomeNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            bool flag36 = Operators.CompareString(this.cboclauseiv7provisio139i.Text, "Yes", false) == 0;
            if (flag36)
            {
                bookmarkNavigator.MoveToBookmark("clauseiv7provisio139iYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("clauseiv7provisio139iNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            bookmarkNavigator.MoveToBookmark("PIDIN");
            bookmarkNavigator.InsertText(this.txtNoticeNumber.Text).ApplyCharacterFormat(characterformat);
        }
    }
}
