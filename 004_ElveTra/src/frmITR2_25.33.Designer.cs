using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {
        private void WordGeneralInfo(
          ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator,
          ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat,
          ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            string text = this.txtFirstName.Text;
            if (Operators.CompareString(this.txtMiddleName.Text, "", false) != 0)
                text = text + " " + this.txtMiddleName.Text;
            if (Operators.CompareString(this.txtLastName.Text, "", false) != 0)
                text = text + " " + this.txtLastName.Text;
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
            if (this.cboStatus.SelectedIndex == 0)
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
            string a = this.cboReturnCode.Text;
            switch (a)
            {
                case "11-On or Before due date-139(1)":
                    bookmarkNavigator.MoveToBookmark("PIReturnField1");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    break;
                case "12-After due date-139(4)":
                    bookmarkNavigator.MoveToBookmark("PIReturnField2");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    break;
                case "13-In Response to Notice-u/s 142(1)":
                    bookmarkNavigator.MoveToBookmark("PIReturnField6");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    break;
                case "14-In Response to Notice-u/s 148":
                    bookmarkNavigator.MoveToBookmark("PIReturnField7");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    break;
                case "16-Response to Notice-u/s 153C r/w153A":
                    bookmarkNavigator.MoveToBookmark("PIReturnField8");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    break;
                case "17-Revised Return-139(5)":
                    bookmarkNavigator.MoveToBookmark("PIReturnField3");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    break;
                case "18-Response to Notice-u/s 139(9)":
                    bookmarkNavigator.MoveToBookmark("PIReturnField5");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    break;
                case "20-u/s 119(2)(b)":
                    bookmarkNavigator.MoveToBookmark("PIReturnField4");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    break;
                case "19-Modified Return-92CD":
                    bookmarkNavigator.MoveToBookmark("PIReturnField9");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    break;
            }
            bookmarkNavigator.MoveToBookmark("PIReciptNo");
            bookmarkNavigator.InsertText(this.txtReceiptNo.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("NewRegime");
            bookmarkNavigator.InsertText(this.cboOutNewTax.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIRevisedDate");
            bookmarkNavigator.InsertText(this.mskRetDate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIResponceDate");
            bookmarkNavigator.InsertText(this.mskNoticeDate.Text).ApplyCharacterFormat(characterformat);
            if (Operators.CompareString(this.cboStatus.Text, "HUF", false) == 0)
            {
                string a1 = this.cboResStatus.Text;
                if (Operators.CompareString(a1, "Resident", false) != 0)
                {
                    if (Operators.CompareString(a1, "Non-Resident", false) != 0)
                    {
                        if (Operators.CompareString(a1, "R-NOR", false) == 0)
                        {
                            bookmarkNavigator.MoveToBookmark("ResStatusRNOR");
                            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        }
                    }
                    else
                    {
                        bookmarkNavigator.MoveToBookmark("ResStatusNonRes");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    }
                }
                else
                {
                    bookmarkNavigator.MoveToBookmark("ResStatusResi");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }
            }
            else
            {
                string a2 = this.cboResStatus.Text;
                if (Operators.CompareString(a2, "Resident", false) != 0)
                {
                    if (Operators.CompareString(a2, "Non-Resident", false) != 0)
                    {
                        if (Operators.CompareString(a2, "R-NOR", false) == 0)
                        {
                            if (this.cboSubResident.SelectedIndex == 0)
                            {
                                bookmarkNavigator.MoveToBookmark("PIRNOR1");
                                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                            }
                            else if (this.cboSubResident.SelectedIndex == 1)
                            {
                                bookmarkNavigator.MoveToBookmark("PIRNOR2");
                                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                            }
                        }
                    }
                    else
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
                }
                else if (this.cboSubResident.SelectedIndex == 0)
                {
                    bookmarkNavigator.MoveToBookmark("PIRes1");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }
                else if (this.cboSubResident.SelectedIndex == 1)
                {
                    bookmarkNavigator.MoveToBookmark("PIRes2");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }
            }
            if (Operators.CompareString(this.cboBenefitUs115HFlg.Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("PI115HYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("PI115HNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            if (Operators.CompareString(this.cboFiiFpiFlag.Text, "Yes", false) == 0)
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
            if (this.cboCivilCode.SelectedIndex == 0)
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
            if (Operators.CompareString(this.cboRep.Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("PIReturnYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("PIReturnNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            if (this.sprDirector_Sheet1.NonEmptyRowCount > 0)
            {
                bookmarkNavigator.MoveToBookmark("PIhYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[2];
                checked
                {
                    int num2 = this.sprDirector_Sheet1.NonEmptyRowCount - 1;
                    for (int index1 = 0; index1 <= num2; ++index1)
                    {
                        int index2 = index1 + 1;
                        if (index1 < this.sprDirector_Sheet1.NonEmptyRowCount - 1)
                            table.AddRow(true, true);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 0]).AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[index1, 0].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 1]).AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[index1, 1].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 2]).AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[index1, 2].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 3]).AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[index1, 3].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 4]).AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[index1, 4].Text).ApplyCharacterFormat(characterformat);
                    }
                }
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("PIhNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            if (this.sprUnlisted_Sheet1.NonEmptyRowCount > 0)
            {
                bookmarkNavigator.MoveToBookmark("unlistedYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[3];
                checked
                {
                    int num2 = this.sprUnlisted_Sheet1.NonEmptyRowCount - 1;
                    for (int index1 = 0; index1 <= num2; ++index1)
                    {
                        int index2 = index1 + 4;
                        if (index1 < this.sprUnlisted_Sheet1.NonEmptyRowCount - 1)
                            table.AddRow(true, true);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 1]).AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[index1, 0].Text + "(" + this.sprUnlisted_Sheet1.Cells[index1, 1].Text + ")").ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 2]).AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[index1, 2].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 3]).AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[index1, 3].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 4]).AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[index1, 4].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 5]).AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[index1, 5].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 6]).AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[index1, 6].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 7]).AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[index1, 7].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 8]).AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[index1, 8].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 9]).AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[index1, 9].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 10]).AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[index1, 10].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 11]).AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[index1, 11].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 12]).AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[index1, 12].Text).ApplyCharacterFormat(characterformat);
                        ((Syncfusion.DocIO.DLS.WTextBody)table[index2, 13]).AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[index1, 13].Text).ApplyCharacterFormat(characterformat);
                    }
                }
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("unlistedNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            if (Operators.CompareString(this.cboSevenProvo.Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("incomeunder139Yes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(this.cboSevenProvo.Text, "No", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("incomeunder139No");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            if (Operators.CompareString(this.cboSevenProvo.Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("ReturnIncomeYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                if (Operators.CompareString(this.cboDiposited1Crore.Text, "Yes", false) == 0)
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
                if (Operators.CompareString(this.cboTravelExpenses.Text, "Yes", false) == 0)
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
                if (Operators.CompareString(this.cboElectric.Text, "Yes", false) == 0)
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
            if (Operators.CompareString(this.cboclauseiv7provisio139i.Text, "Yes", false) == 0)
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
