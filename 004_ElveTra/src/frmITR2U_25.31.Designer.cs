using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_25 : global::System.Windows.Forms.Form
    {

        private void WordGeneralInfo(ref global::Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref global::Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref global::Syncfusion.DocIO.DLS.WordDocument document)
        {
            // ITR FORM GENERAL INFORMATION
            // ===========================================

            string strName = txtFirstName.Text;
            if (Operators.CompareString(txtMiddleName.Text, "", false) != 0)
            {
                strName = strName + " " + txtMiddleName.Text;
            }
            if (Operators.CompareString(txtLastName.Text, "", false) != 0)
            {
                strName = strName + " " + txtLastName.Text;
            }

            bookmarkNavigator.MoveToBookmark("strFooter");
            bookmarkNavigator.InsertText(strName).ApplyCharacterFormat(characterformat);


            // Part A2 - General
            // ===========================================

            bookmarkNavigator.MoveToBookmark("PIFirst");
            bookmarkNavigator.InsertText(txtFirstName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIMidd");
            bookmarkNavigator.InsertText(txtMiddleName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PILast");
            bookmarkNavigator.InsertText(txtLastName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIPAN");
            bookmarkNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIFlat");
            bookmarkNavigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIPremises");
            bookmarkNavigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(characterformat);

            // Check boxes
            if (cboStatus.SelectedIndex == 0)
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
            bookmarkNavigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIArea");
            bookmarkNavigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PICity");
            bookmarkNavigator.InsertText(txtCity.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PICountry");
            bookmarkNavigator.InsertText(cboCountry.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIState");
            bookmarkNavigator.InsertText(cboState.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIPIN");
            bookmarkNavigator.InsertText(txtPIN.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PISTD");
            bookmarkNavigator.InsertText(txtSTDCode.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIPhone");
            bookmarkNavigator.InsertText(txtPhoneNo.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIMob1");
            bookmarkNavigator.InsertText(txtMobileNo1.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIMob2");
            bookmarkNavigator.InsertText(txtMobileNo2.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIEmail1");
            bookmarkNavigator.InsertText(txtEmail1.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIEmail2");
            bookmarkNavigator.InsertText(txtEmail2.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIDOB");
            bookmarkNavigator.InsertText(mskDOB.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIAdhar");
            bookmarkNavigator.InsertText(txtAadharNo.Text).ApplyCharacterFormat(characterformat);

            // Check boxes
            switch (cboReturnCode.Text ?? "")
            {
                case "11-On or Before due date-139(1)":
                    {
                        bookmarkNavigator.MoveToBookmark("PIReturnField1");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        break;
                    }

                case "12-After due date-139(4)":
                    {
                        bookmarkNavigator.MoveToBookmark("PIReturnField2");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        break;
                    }

                case "13-In Response to Notice-u/s 142(1)":
                    {
                        bookmarkNavigator.MoveToBookmark("PIReturnField6");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        break;
                    }

                case "14-In Response to Notice-u/s 148":
                    {
                        bookmarkNavigator.MoveToBookmark("PIReturnField7");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        break;
                    }

                case "16-Response to Notice-u/s 153C r/w153A":
                    {
                        bookmarkNavigator.MoveToBookmark("PIReturnField8");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        break;
                    }

                case "17-Revised Return-139(5)":
                    {
                        bookmarkNavigator.MoveToBookmark("PIReturnField3");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        break;
                    }

                case "18-Response to Notice-u/s 139(9)":
                    {
                        bookmarkNavigator.MoveToBookmark("PIReturnField5");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        break;
                    }

                case "20-u/s 119(2)(b)":
                    {
                        bookmarkNavigator.MoveToBookmark("PIReturnField4");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        break;
                    }

                case "19-Modified Return-92CD":
                    {
                        bookmarkNavigator.MoveToBookmark("PIReturnField9");
                        bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                        break;
                    }
            }

            bookmarkNavigator.MoveToBookmark("PIReciptNo");
            bookmarkNavigator.InsertText(txtReceiptNo.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("NewRegime");
            bookmarkNavigator.InsertText(cboOutNewTax.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIRevisedDate");
            bookmarkNavigator.InsertText(mskRetDate.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIResponceDate");
            bookmarkNavigator.InsertText(mskNoticeDate.Text).ApplyCharacterFormat(characterformat);

            if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
            {
                switch (cboResStatus.Text ?? "")
                {
                    case "Resident":
                        {
                            bookmarkNavigator.MoveToBookmark("ResStatusResi");
                            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                            break;
                        }

                    case "Non-Resident":
                        {
                            bookmarkNavigator.MoveToBookmark("ResStatusNonRes");
                            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                            break;
                        }
                    case "R-NOR":
                        {
                            bookmarkNavigator.MoveToBookmark("ResStatusRNOR");
                            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                            break;
                        }
                }
            }
            else
            {
                switch (cboResStatus.Text ?? "")
                {
                    case "Resident":
                        {
                            if (cboSubResident.SelectedIndex == 0)
                            {
                                bookmarkNavigator.MoveToBookmark("PIRes1");
                                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                            }
                            else if (cboSubResident.SelectedIndex == 1)
                            {
                                bookmarkNavigator.MoveToBookmark("PIRes2");
                                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                            }
                            break;
                        }

                    case "Non-Resident":
                        {
                            bookmarkNavigator.MoveToBookmark("PINonResident");
                            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                            bookmarkNavigator.MoveToBookmark("PINonResidentJuriOfresi");
                            bookmarkNavigator.InsertText(cboNonResJuri.Text).ApplyCharacterFormat(characterformat);
                            bookmarkNavigator.MoveToBookmark("PINonResidentTIN");
                            bookmarkNavigator.InsertText(txtNonResTIN.Text).ApplyCharacterFormat(characterformat);
                            bookmarkNavigator.MoveToBookmark("NonResiTotPriod");
                            bookmarkNavigator.InsertText(txtNonResPeriod.Text).ApplyCharacterFormat(characterformat);
                            bookmarkNavigator.MoveToBookmark("NonResiPreceYear");
                            bookmarkNavigator.InsertText(txtNonResTIN2.Text).ApplyCharacterFormat(characterformat);
                            break;
                        }
                    case "R-NOR":
                        {
                            if (cboSubResident.SelectedIndex == 0)
                            {
                                bookmarkNavigator.MoveToBookmark("PIRNOR1");
                                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                            }
                            else if (cboSubResident.SelectedIndex == 1)
                            {
                                bookmarkNavigator.MoveToBookmark("PIRNOR2");
                                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                            }
                            break;
                        }
                }
            }

            if (Operators.CompareString(cboBenefitUs115HFlg.Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("PI115HYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("PI115HNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }

            if (Operators.CompareString(cboFiiFpiFlag.Text, "Yes", false) == 0)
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
            bookmarkNavigator.InsertText(txtsebiRegnNo.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PILEINo");
            bookmarkNavigator.InsertText(txtLEINumber.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PILEIDate");
            bookmarkNavigator.InsertText(mskLEIDate.Text).ApplyCharacterFormat(characterformat);

            if (cboCivilCode.SelectedIndex == 0)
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
            bookmarkNavigator.InsertText(txtReprName.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIReprCap");
            bookmarkNavigator.InsertText(cboRepCapacity.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIReprAdd");
            bookmarkNavigator.InsertText(txtReprAddress.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("PIReprPAN");
            bookmarkNavigator.InsertText(mskReprPAN.Text).ApplyCharacterFormat(characterformat);

            if (Operators.CompareString(cboRep.Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("PIReturnYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else
            {
                bookmarkNavigator.MoveToBookmark("PIReturnNo");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }

            {
                if (this.sprDirector_Sheet1.NonEmptyRowCount > 0)
                {
                    bookmarkNavigator.MoveToBookmark("PIhYes");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    var withBlock1 = document.Sections[0].Tables[2];
                    int lastrow = this.sprDirector_Sheet1.NonEmptyRowCount - 1;
                    int j = 0;
                    while (j <= lastrow)
                    {
                        int nextrow = j + 1;
                        if (j < this.sprDirector_Sheet1.NonEmptyRowCount - 1)
                        {
                            withBlock1.AddRow(true, true);
                        }
                        withBlock1[nextrow, 0].AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[j, 0].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 1].AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[j, 1].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 2].AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 3].AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 4].AddParagraph().AppendText(this.sprDirector_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);

                        nextrow += 1;
                        j += 1;
                    }
                }
                else
                {
                    bookmarkNavigator.MoveToBookmark("PIhNo");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }
            }

            {
                if (this.sprUnlisted_Sheet1.NonEmptyRowCount > 0)
                {
                    bookmarkNavigator.MoveToBookmark("unlistedYes");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                    var withBlock1 = document.Sections[0].Tables[3];
                    int lastrow = this.sprUnlisted_Sheet1.NonEmptyRowCount - 1;
                    int j = 0;
                    while (j <= lastrow)
                    {
                        int nextrow = j + 4;
                        if (j < this.sprUnlisted_Sheet1.NonEmptyRowCount - 1)
                        {
                            withBlock1.AddRow(true, true);
                        }
                        withBlock1[nextrow, 1].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 0].Text + "(" + this.sprUnlisted_Sheet1.Cells[j, 1].Text + ")").ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 2].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 2].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 3].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 3].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 4].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 4].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 5].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 5].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 6].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 6].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 7].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 7].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 8].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 8].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 9].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 9].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 10].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 10].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 11].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 11].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 12].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 12].Text).ApplyCharacterFormat(characterformat);
                        withBlock1[nextrow, 13].AddParagraph().AppendText(this.sprUnlisted_Sheet1.Cells[j, 13].Text).ApplyCharacterFormat(characterformat);

                        nextrow += 1;
                        j += 1;
                    }
                }
                else
                {
                    bookmarkNavigator.MoveToBookmark("unlistedNo");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }
            }

            if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("incomeunder139Yes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }
            else if (Operators.CompareString(cboSevenProvo.Text, "No", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("incomeunder139No");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
            }

            if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
            {
                bookmarkNavigator.MoveToBookmark("ReturnIncomeYes");
                bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                if (Operators.CompareString(cboDiposited1Crore.Text, "Yes", false) == 0)
                {
                    bookmarkNavigator.MoveToBookmark("OneCroreYes");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);

                    bookmarkNavigator.MoveToBookmark("oneCroreAmt");
                    bookmarkNavigator.InsertText(txtDiposited1Crore.Text).ApplyCharacterFormat(characterformat);
                }
                else
                {
                    bookmarkNavigator.MoveToBookmark("OneCroreNo");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }

                if (Operators.CompareString(cboTravelExpenses.Text, "Yes", false) == 0)
                {
                    bookmarkNavigator.MoveToBookmark("twoLackYes");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);

                    bookmarkNavigator.MoveToBookmark("twoLackAmt");
                    bookmarkNavigator.InsertText(txtTravelExpenses.Text).ApplyCharacterFormat(characterformat);
                }
                else
                {
                    bookmarkNavigator.MoveToBookmark("twoLackNo");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);
                }

                if (Operators.CompareString(cboElectric.Text, "Yes", false) == 0)
                {
                    bookmarkNavigator.MoveToBookmark("oneLackYes");
                    bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat);

                    bookmarkNavigator.MoveToBookmark("oneLackAmt");
                    bookmarkNavigator.InsertText(txtElectric.Text).ApplyCharacterFormat(characterformat);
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

            if (Operators.CompareString(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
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
            bookmarkNavigator.InsertText(txtNoticeNumber.Text).ApplyCharacterFormat(characterformat);
        }
    }
}
