using System;
using System.Windows.Forms;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR1U_24 : Form
    {
        public void PopulateITRSync()
        {
            short f = 0;
            this.Cursor = Cursors.WaitCursor;

            // this is for populate the data in the Sync report.

            if (string.Compare(txtPAN.Text, "", false) == 0)
            {
                Microsoft.VisualBasic.Interaction.MsgBox("Enter PAN of the Assessee after that click here.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly, null);
                this.Cursor = Cursors.Default;
                return;
            }

            Syncfusion.DocIO.DLS.WordDocument document = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + "\\Report\\ITR1-24", (Syncfusion.DocIO.FormatType)2);

            // Create book mark naviagation instance
            Syncfusion.DocIO.DLS.BookmarksNavigator bookmarksNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(document);

            // Create text format for bookmark content
            Syncfusion.DocIO.DLS.WCharacterFormat charFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(document);
            charFormat.Bold = true;
            charFormat.FontSize = 9f;
            charFormat.FontName = "Times New Roman";

            //<summary><Part A General>

            string PIName = txtFirstName.Text;
            if (string.Compare(txtMiddleName.Text, "", false) != 0)
            {
                PIName = PIName + " " + txtMiddleName.Text;
            }
            if (string.Compare(txtLastName.Text, "", false) != 0)
            {
                PIName = PIName + " " + txtLastName.Text;
            }

            bookmarksNavigator.MoveToBookmark("FooterName");
            bookmarksNavigator.InsertText(PIName + " " + TPITRMod1.strAY).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PIName");
            bookmarksNavigator.InsertText(PIName).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PIPAN");
            bookmarksNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PIFlat");
            bookmarksNavigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PIPremises");
            bookmarksNavigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PIRoad");
            bookmarksNavigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PIArea");
            bookmarksNavigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PICity");
            bookmarksNavigator.InsertText(txtCity.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PIDOB");
            bookmarksNavigator.InsertText(mskDOB.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PIState");
            bookmarksNavigator.InsertText(cboState.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PIPIN");
            bookmarksNavigator.InsertText(txtPIN.Text).ApplyCharacterFormat(charFormat);

            if (cboEmployerCategory.SelectedIndex == 0)
            {
                bookmarksNavigator.MoveToBookmark("PIGovt");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 1)
            {
                bookmarksNavigator.MoveToBookmark("PISGovt");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 2)
            {
                bookmarksNavigator.MoveToBookmark("PIPSU");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 3)
            {
                bookmarksNavigator.MoveToBookmark("PIPensionersCG");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 4)
            {
                bookmarksNavigator.MoveToBookmark("PIPensionersSG");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 5)
            {
                bookmarksNavigator.MoveToBookmark("PIPensionersPSU");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 6)
            {
                bookmarksNavigator.MoveToBookmark("PIPensionersOTH");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 7)
            {
                bookmarksNavigator.MoveToBookmark("PIOther");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }
            else if (cboEmployerCategory.SelectedIndex == 8)
            {
                bookmarksNavigator.MoveToBookmark("PINA");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }

            bookmarksNavigator.MoveToBookmark("PIEmail");
            bookmarksNavigator.InsertText(txtEmail.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PIMobNo");
            bookmarksNavigator.InsertText(txtMobileNo1.Text).ApplyCharacterFormat(charFormat);

            string getreturncode = "";
            getreturncode = cboReturnCode.Text;
            switch (getreturncode ?? "")
            {
                case "11-On or Before due date u/s 139(1)":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode1");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                        break;
                    }

                case "12-Belated u/s 139(4)":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode2");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                        break;
                    }

                case "13-In Response to Notice u/s 142(1)":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode3");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                        break;
                    }

                case "14-In Response to Notice u/s 148":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode4");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                        break;
                    }

                case "15-Response to Notice u/s 153A":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode5");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                        break;
                    }

                case "16-Response to Notice u/s 153C":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode6");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                        break;
                    }

                case "17-Revised u/s 139(5)":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode7");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                        break;
                    }

                case "18-Defective u/s 139(9)":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode8");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                        break;
                    }

                case "20-u/s 119(2)(b)":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode9");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                        break;
                    }
            }

            bookmarksNavigator.MoveToBookmark("ITRDueDate");
            bookmarksNavigator.InsertText(cboITRDueDate.Text).ApplyCharacterFormat(charFormat);

            //  New Tax Regime Opted Out for this Year
            bookmarksNavigator.MoveToBookmark("NewTaxRegimeOut");
            if (string.Compare(cboNewregmOUT.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.InsertText("Yes").ApplyCharacterFormat(charFormat);
            }
            else
            {
                bookmarksNavigator.InsertText("No").ApplyCharacterFormat(charFormat);     //  change 4.0(272)
            }

            if (string.Compare(cboSevenProvo.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("incomeunder139Yes");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }
            else if (string.Compare(cboSevenProvo.Text, "No", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("incomeunder139No");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }

            if (string.Compare(cboTravelExpenses.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("exceeding2lakhsYes");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("amount2");
                bookmarksNavigator.InsertText(txtTravelExpenses.Text).ApplyCharacterFormat(charFormat);
            }
            else if (string.Compare(cboTravelExpenses.Text, "No", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("exceeding2lakhsNo");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }

            if (string.Compare(cboElectric.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("exceeding1lakhsYes");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
                bookmarksNavigator.MoveToBookmark("amount3");
                bookmarksNavigator.InsertText(txtElectric.Text).ApplyCharacterFormat(charFormat);
            }
            else if (string.Compare(cboElectric.Text, "No", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("exceeding1lakhsNo");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }

            if (string.Compare(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("clauseiv7provisio139iYes");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }
            else if (string.Compare(cboclauseiv7provisio139i.Text, "No", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("clauseiv7provisio139iNo");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }

            for (i = 0; i <= sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 1;
                Syncfusion.DocIO.DLS.WTable testb = document.Sections[0].Tables[2] as Syncfusion.DocIO.DLS.WTable;

                if (i < sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1)
                {
                    testb.AddRow(true, true);
                }

                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 0]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 1]).AddParagraph().AppendText(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 2]).AddParagraph().AppendText(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(charFormat);
            }

            //  Details  of  Return o f   Last Year
            bookmarksNavigator.MoveToBookmark("PIReceiptNo");
            bookmarksNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("DateOfFilingOriReturn");
            bookmarksNavigator.InsertText(txtRetDate.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("DateOfResponce");
            bookmarksNavigator.InsertText(mskNoticeDate.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("NoticeNumber");
            bookmarksNavigator.InsertText(txtNoticeNumber.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PIAadhaar");
            bookmarksNavigator.InsertText(txtAadharNo.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("GrossSal");
            //17(1)
            bookmarksNavigator.InsertText(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtSal.Text) + Microsoft.VisualBasic.Conversion.Val(txtSalLieu.Text) + Microsoft.VisualBasic.Conversion.Val(txtSalPer.Text))).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sal17_1");
            bookmarksNavigator.InsertText(txtSal.Text).ApplyCharacterFormat(charFormat);

            //17(2)
            bookmarksNavigator.MoveToBookmark("Sal17_2");
            bookmarksNavigator.InsertText(txtSalPer.Text).ApplyCharacterFormat(charFormat);

            //17(3)
            bookmarksNavigator.MoveToBookmark("Sal17_3");
            bookmarksNavigator.InsertText(txtSalLieu.Text).ApplyCharacterFormat(charFormat);

            //Profit in lieu of  salary  u/s 17(3)
            bookmarksNavigator.MoveToBookmark("Sal17_3");
            bookmarksNavigator.InsertText(txtSalLieu.Text).ApplyCharacterFormat(charFormat);

            //  Income, if any, referred to in section 89A   /  Notified Country
            bookmarksNavigator.MoveToBookmark("incomeundercontry89N");
            bookmarksNavigator.InsertText(txtSalNotified89A.Text).ApplyCharacterFormat(charFormat);

            //  Income, if any, referred to in section 89A   / Other Country
            bookmarksNavigator.MoveToBookmark("incomeunderothcontry89N");
            bookmarksNavigator.InsertText(txtSalOthNotified89A.Text).ApplyCharacterFormat(charFormat);

            //< Schedule S - salary>

            //  Detailed paratiular of "Net Salary"

            bookmarksNavigator.MoveToBookmark("SalNet");
            bookmarksNavigator.InsertText(txtSalNet.Text).ApplyCharacterFormat(charFormat);

            // Detailed particulars of Allowance salary u/s 10(14)
            j = 0;
            for (i = 0; i <= sprSalAllowance_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 1;
                Syncfusion.DocIO.DLS.WTable testb = document.Sections[0].Tables[4] as Syncfusion.DocIO.DLS.WTable;

                testb.AddRow(true, true);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 0]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 1]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 2]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 3]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(charFormat);
            }

            bookmarksNavigator.MoveToBookmark("SalAllow");
            bookmarksNavigator.InsertText(txtSalAllow.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("SalDed16");

            // Deductions u/s 16
            bookmarksNavigator.InsertText(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(txtSal16iaDed.Text) + Microsoft.VisualBasic.Conversion.Val(txtSal16iiDed.Text) + Microsoft.VisualBasic.Conversion.Val(txtSal16iiiDed.Text))).ApplyCharacterFormat(charFormat);

            //  Standard deduction u/s 16(ia)

            bookmarksNavigator.MoveToBookmark("SalStdDed");
            bookmarksNavigator.InsertText(txtSal16iaDed.Text).ApplyCharacterFormat(charFormat);

            //  Income ,  if any , referred to in section 89A
            bookmarksNavigator.MoveToBookmark("Salded89A");
            bookmarksNavigator.InsertText(txtIncreliefus89A.Text).ApplyCharacterFormat(charFormat);

            //  Entertainment allowance u/s 16(ii)

            bookmarksNavigator.MoveToBookmark("SalEW");
            bookmarksNavigator.InsertText(txtSal16iiDed.Text).ApplyCharacterFormat(charFormat);

            //  Tax on any employment u/s 16(iii)
            bookmarksNavigator.MoveToBookmark("SalPT");
            bookmarksNavigator.InsertText(txtSal16iiiDed.Text).ApplyCharacterFormat(charFormat);

            //<End Schedul S - Salary       >
            bookmarksNavigator.MoveToBookmark("PartB1");

            //      Income From  Salary
            bookmarksNavigator.InsertText(txtSalIncome.Text).ApplyCharacterFormat(charFormat);

            //<Start Schedule HP>

            //  Selection of House Property or Deemed Let out Property
            if (cboHPType.SelectedIndex == 0)
            {
                bookmarksNavigator.MoveToBookmark("chkLetOut");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }
            else if (cboHPType.SelectedIndex == 1)
            {
                bookmarksNavigator.MoveToBookmark("chkSelfOccupied");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }
            else if (cboHPType.SelectedIndex == 2)
            {
                bookmarksNavigator.MoveToBookmark("chkDeemedLetOut");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(charFormat);
            }

            //   Income From House Property
            bookmarksNavigator.MoveToBookmark("HPGross");
            bookmarksNavigator.InsertText(txtHPRent.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("HPLocal");
            bookmarksNavigator.InsertText(txtHPMuncipal.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("HPAnnual");
            bookmarksNavigator.InsertText(txtHPAnnu.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("HP30");
            bookmarksNavigator.InsertText(txtHP30.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("HPInterest");
            bookmarksNavigator.InsertText(txtHpInterest.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("HPArrears");
            bookmarksNavigator.InsertText(txtHPUnrealiseRent.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PartB2");
            bookmarksNavigator.InsertText(txtHouseIncome.Text).ApplyCharacterFormat(charFormat);

            //End Schedule HP

            // Details  of  other  Income
            j = 0;
            for (i = 0; i <= sprOS_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 1;
                Syncfusion.DocIO.DLS.WTable testb = document.Sections[0].Tables[6] as Syncfusion.DocIO.DLS.WTable;

                testb.AddRow(true, true);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 0]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 1]).AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 2]).AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 3]).AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(charFormat);
            }

            bookmarksNavigator.MoveToBookmark("PartB3");
            bookmarksNavigator.InsertText(txtOtherIncome.Text).ApplyCharacterFormat(charFormat);

            //  57(iia)
            bookmarksNavigator.MoveToBookmark("Ded57iia");
            bookmarksNavigator.InsertText(txtDed57iia.Text).ApplyCharacterFormat(charFormat);

            //  Income ,  if any , referred to in section 89A
            bookmarksNavigator.MoveToBookmark("Ded89Aiia");
            bookmarksNavigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("PartB4");
            bookmarksNavigator.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(charFormat);

            //<End Schedule other income>

            //  Income And Tax Payments
            j = 0;
            for (i = 0; i <= sprTxPayment_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;
                Syncfusion.DocIO.DLS.WTable testb = document.Sections[0].Tables[12] as Syncfusion.DocIO.DLS.WTable;
                testb.AddRow(true, true);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 0]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 1]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 2]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 3]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 4]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(charFormat);
            }
            //  Tax Deducted and collected Account
            sprPreviewTDS_Sheet1.RowCount = 0;
            sprPreviewTDS_Sheet1.RowCount = sprTDS16AB_Sheet1.NonEmptyRowCount + sprTDS16A_Sheet1.NonEmptyRowCount + sprTDS26QC_Sheet1.NonEmptyRowCount + sprTCS_Sheet1.NonEmptyRowCount;

            for (i = 0; i <= sprTDS16AB_Sheet1.NonEmptyRowCount - 1; i++)
            {
                sprPreviewTDS_Sheet1.Cells[f, 0].Text = sprTDS16AB_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[f, 1].Text = sprTDS16AB_Sheet1.Cells[i, 1].Text;
                sprPreviewTDS_Sheet1.Cells[f, 2].Text = sprTDS16AB_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[f, 4].Text = sprTDS16AB_Sheet1.Cells[i, 3].Text;
                f = (short)(f + 1);
            }

            for (i = 0; i <= sprTDS16A_Sheet1.NonEmptyRowCount - 1; i++)
            {
                sprPreviewTDS_Sheet1.Cells[f, 0].Text = sprTDS16A_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[f, 1].Text = sprTDS16A_Sheet1.Cells[i, 1].Text;
                sprPreviewTDS_Sheet1.Cells[f, 2].Text = sprTDS16A_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[f, 3].Text = sprTDS16A_Sheet1.Cells[i, 3].Text;
                sprPreviewTDS_Sheet1.Cells[f, 4].Text = sprTDS16A_Sheet1.Cells[i, 4].Text;
                sprPreviewTDS_Sheet1.Cells[f, 5].Text = sprTDS16A_Sheet1.Cells[i, 5].Text;
                f = (short)(f + 1);
            }

            for (i = 0; i <= sprTDS26QC_Sheet1.NonEmptyRowCount - 1; i++)
            {
                sprPreviewTDS_Sheet1.Cells[f, 0].Text = sprTDS26QC_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[f, 1].Text = sprTDS26QC_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[f, 2].Text = sprTDS26QC_Sheet1.Cells[i, 3].Text;
                sprPreviewTDS_Sheet1.Cells[f, 3].Text = sprTDS26QC_Sheet1.Cells[i, 4].Text;
                sprPreviewTDS_Sheet1.Cells[f, 4].Text = sprTDS26QC_Sheet1.Cells[i, 5].Text;
                sprPreviewTDS_Sheet1.Cells[f, 5].Text = sprTDS26QC_Sheet1.Cells[i, 6].Text;
                f = (short)(f + 1);
            }

            for (i = 0; i <= sprTCS_Sheet1.NonEmptyRowCount - 1; i++)
            {
                sprPreviewTDS_Sheet1.Cells[f, 0].Text = sprTCS_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[f, 1].Text = sprTCS_Sheet1.Cells[i, 1].Text;
                sprPreviewTDS_Sheet1.Cells[f, 2].Text = sprTCS_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[f, 3].Text = sprTCS_Sheet1.Cells[i, 3].Text;
                sprPreviewTDS_Sheet1.Cells[f, 4].Text = sprTCS_Sheet1.Cells[i, 4].Text;
                sprPreviewTDS_Sheet1.Cells[f, 5].Text = sprTCS_Sheet1.Cells[i, 5].Text;
                f = (short)(f + 1);
            }

            j = 0;
            for (i = 0; i <= sprPreviewTDS_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;
                Syncfusion.DocIO.DLS.WTable testb = document.Sections[0].Tables[13] as Syncfusion.DocIO.DLS.WTable;

                testb.AddRow(true, true);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 0]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 1]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 2]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 3]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 4]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 5]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 6]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(charFormat);
            }

            //Computation of tax of total Income

            bookmarksNavigator.MoveToBookmark("TaxOnTotalIncome");
            bookmarksNavigator.InsertText(txtTaxPayableIncome.Text).ApplyCharacterFormat(charFormat);

            //Rebate
            bookmarksNavigator.MoveToBookmark("Rebate87A");
            bookmarksNavigator.InsertText(txt87A.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("TaxAfterRebate");
            bookmarksNavigator.InsertText(txtTaxPayableAfterRebate.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("CessD3");
            bookmarksNavigator.InsertText(txtEducationCess.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("TotTaxAndCess");
            bookmarksNavigator.InsertText(txtTaxPlusSCEduCess.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Relief");
            bookmarksNavigator.InsertText(txtRelief89.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Int234A");
            bookmarksNavigator.InsertText(txtInterest234A.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Int234B");
            bookmarksNavigator.InsertText(txtInterest234B.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Int234C");
            bookmarksNavigator.InsertText(txtInterest234C.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Fee234F");
            bookmarksNavigator.InsertText(txtInterest234F.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("TotTaxIntrest");
            bookmarksNavigator.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("TotTaxPaid");
            bookmarksNavigator.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("AmountPayable");
            bookmarksNavigator.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Refund");
            bookmarksNavigator.InsertText(txtRefund.Text).ApplyCharacterFormat(charFormat);
            //  Exempt income
            j = 0;
            for (i = 0; i <= sprExemptIncome_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 2;
                Syncfusion.DocIO.DLS.WTable testb = document.Sections[0].Tables[10] as Syncfusion.DocIO.DLS.WTable;

                testb.AddRow(true, true);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 0]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 1]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 2]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testb[j, 3]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(charFormat);
            }

            // Agriculure
            short limit;
            short y;
            if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
            {
                limit = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1);
                for (y = 0; y <= limit; y++)
                {
                    j = y + 2;
                    Syncfusion.DocIO.DLS.WTable testc = document.Sections[0].Tables[11] as Syncfusion.DocIO.DLS.WTable;
                    testc.AddRow(true, true);
                    ((Syncfusion.DocIO.DLS.WTextBody)testc[j, 1]).AddParagraph().AppendText(System.Convert.ToString(y + 1)).ApplyCharacterFormat(charFormat);
                    ((Syncfusion.DocIO.DLS.WTextBody)testc[j, 2]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[y, 0].Text).ApplyCharacterFormat(charFormat);
                    ((Syncfusion.DocIO.DLS.WTextBody)testc[j, 3]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[y, 1].Text).ApplyCharacterFormat(charFormat);
                    ((Syncfusion.DocIO.DLS.WTextBody)testc[j, 4]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[y, 2].Text).ApplyCharacterFormat(charFormat);
                    ((Syncfusion.DocIO.DLS.WTextBody)testc[j, 5]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[y, 3].Text).ApplyCharacterFormat(charFormat);
                    if (string.Compare(sprSchBA_Sheet1.Cells[y, 3].Text, "Yes", false) == 0)
                    {
                        ((Syncfusion.DocIO.DLS.WTextBody)testc[j, 6]).AddParagraph().AppendText("√").ApplyCharacterFormat(charFormat);
                    }
                }
            }

            if (sprOSAccruDtls_Sheet1.NonEmptyRowCount > 0)
            {
                limit = (short)(sprOSAccruDtls_Sheet1.NonEmptyRowCount - 1);
                for (y = 0; y <= limit; y++)
                {
                    j = y + 3;
                    Syncfusion.DocIO.DLS.WTable testi = document.Sections[0].Tables[14] as Syncfusion.DocIO.DLS.WTable;
                    ((Syncfusion.DocIO.DLS.WTextBody)testi[j, 1]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[y, 1].Text).ApplyCharacterFormat(charFormat);
                    ((Syncfusion.DocIO.DLS.WTextBody)testi[j, 2]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[y, 2].Text).ApplyCharacterFormat(charFormat);
                    ((Syncfusion.DocIO.DLS.WTextBody)testi[j, 3]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[y, 3].Text).ApplyCharacterFormat(charFormat);
                    ((Syncfusion.DocIO.DLS.WTextBody)testi[j, 4]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[y, 4].Text).ApplyCharacterFormat(charFormat);
                    ((Syncfusion.DocIO.DLS.WTextBody)testi[j, 5]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[y, 5].Text).ApplyCharacterFormat(charFormat);
                }
            }

            //  Chapter VIA A 80D
            string SeniorCitizen80DSelf = cboSeniorCitizenFlag.Text;
            switch (SeniorCitizen80DSelf ?? "")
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

            string sch80DParent = cboParentsSeniorCitizenFlag.Text;
            switch (sch80DParent ?? "")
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
            bookmarksNavigator.InsertText(txtSelfAndFamily.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D1ai");
            bookmarksNavigator.InsertText(txtHealthInsPremSlfFam.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D1aii");
            bookmarksNavigator.InsertText(txtPrevHlthChckUpSlfFam.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D1b");
            bookmarksNavigator.InsertText(txtSelfAndFamilySeniorCitizen.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D1bi");
            bookmarksNavigator.InsertText(txtHlthInsPremSlfFamSrCtzn.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D1bii");
            bookmarksNavigator.InsertText(txtPrevHlthChckUpSlfFamSrCtzn.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D1biii");
            bookmarksNavigator.InsertText(txtMedicalExpSlfFamSrCtzn.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D2a");
            bookmarksNavigator.InsertText(txtParents.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D2ai");
            bookmarksNavigator.InsertText(txtHlthInsPremParents.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D2aii");
            bookmarksNavigator.InsertText(txtPrevHlthChckUpParents.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D2b");
            bookmarksNavigator.InsertText(txtParentsSeniorCitizen.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D2bi");
            bookmarksNavigator.InsertText(txtHlthInsPremParentsSrCtzn.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D2bii");
            bookmarksNavigator.InsertText(txtPrevHlthChckUpParentsSrCtzn.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D2biii");
            bookmarksNavigator.InsertText(txtMedicalExpParentsSrCtzn.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80D3");
            bookmarksNavigator.InsertText(txtEligibleAmountOfDedn.Text).ApplyCharacterFormat(charFormat);

            // Schedule 80GA
            j = 0;
            for (i = 0; i <= spr80GA_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;

                Syncfusion.DocIO.DLS.WTable testd = document.Sections[0].Tables[17] as Syncfusion.DocIO.DLS.WTable;
                if (i < spr80GA_Sheet1.NonEmptyRowCount - 1)
                {
                    testd.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)testd[j, 1]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testd[j, 2]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 0].Text + "  " + spr80GA_Sheet1.Cells[i, 1].Text + "  " + spr80GA_Sheet1.Cells[i, 2].Text + "  " + spr80GA_Sheet1.Cells[i, 3].Text + "  " + spr80GA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testd[j, 3]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testd[j, 4]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testd[j, 5]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testd[j, 6]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testd[j, 7]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testd[j, 8]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(charFormat);
            }

            bookmarksNavigator.MoveToBookmark("Sch80GATotal1");
            bookmarksNavigator.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GATotal2");
            bookmarksNavigator.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GATotal3");
            bookmarksNavigator.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GATotal4");
            bookmarksNavigator.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(charFormat);

            j = 0;
            for (i = 0; i <= spr80GB_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;

                Syncfusion.DocIO.DLS.WTable teste = document.Sections[0].Tables[19] as Syncfusion.DocIO.DLS.WTable;
                if (i < spr80GB_Sheet1.NonEmptyRowCount - 1)
                {
                    teste.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)teste[j, 1]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)teste[j, 2]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 0].Text + "  " + spr80GB_Sheet1.Cells[i, 1].Text + "  " + spr80GB_Sheet1.Cells[i, 2].Text + "  " + spr80GB_Sheet1.Cells[i, 3].Text + "  " + spr80GB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)teste[j, 3]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)teste[j, 4]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)teste[j, 5]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)teste[j, 6]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)teste[j, 7]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)teste[j, 8]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(charFormat);
            }

            bookmarksNavigator.MoveToBookmark("Sch80GBTotal1");
            bookmarksNavigator.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GBTotal2");
            bookmarksNavigator.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GBTotal3");
            bookmarksNavigator.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GBTotal4");
            bookmarksNavigator.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(charFormat);

            j = 0;
            for (i = 0; i <= spr80GC_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;

                Syncfusion.DocIO.DLS.WTable testf = document.Sections[0].Tables[21] as Syncfusion.DocIO.DLS.WTable;
                if (i < spr80GC_Sheet1.NonEmptyRowCount - 1)
                {
                    testf.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)testf[j, 1]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testf[j, 2]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 0].Text + "  " + spr80GC_Sheet1.Cells[i, 1].Text + "  " + spr80GC_Sheet1.Cells[i, 2].Text + "  " + spr80GC_Sheet1.Cells[i, 3].Text + "  " + spr80GC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testf[j, 3]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testf[j, 4]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testf[j, 5]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testf[j, 6]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testf[j, 7]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testf[j, 8]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(charFormat);
            }

            bookmarksNavigator.MoveToBookmark("Sch80GCTotal1");
            bookmarksNavigator.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GCTotal2");
            bookmarksNavigator.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GCTotal3");
            bookmarksNavigator.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GCTotal4");
            bookmarksNavigator.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(charFormat);

            j = 0;
            for (i = 0; i <= spr80GD_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;

                Syncfusion.DocIO.DLS.WTable testg = document.Sections[0].Tables[23] as Syncfusion.DocIO.DLS.WTable;
                if (i < spr80GD_Sheet1.NonEmptyRowCount - 1)
                {
                    testg.AddRow(true, true);
                }
                ((Syncfusion.DocIO.DLS.WTextBody)testg[j, 1]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testg[j, 2]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 0].Text + "  " + spr80GD_Sheet1.Cells[i, 1].Text + "  " + spr80GD_Sheet1.Cells[i, 2].Text + "  " + spr80GD_Sheet1.Cells[i, 3].Text + "  " + spr80GD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testg[j, 3]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testg[j, 4]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testg[j, 5]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testg[j, 6]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testg[j, 7]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testg[j, 8]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(charFormat);
            }

            bookmarksNavigator.MoveToBookmark("Sch80GDTotal1");
            bookmarksNavigator.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GDTotal2");
            bookmarksNavigator.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GDTotal3");
            bookmarksNavigator.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GDTotal4");
            bookmarksNavigator.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(charFormat);

            //  80GE

            bookmarksNavigator.MoveToBookmark("Sch80GETotal1");
            bookmarksNavigator.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GETotal2");
            bookmarksNavigator.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GETotal3");
            bookmarksNavigator.InsertText(txtTotalDonat80G.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GETotal4");
            bookmarksNavigator.InsertText(txtTotEligibleDonat80G.Text).ApplyCharacterFormat(charFormat);

            j = 0;
            for (i = 0; i <= spr80GGA_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 2;

                Syncfusion.DocIO.DLS.WTable testh = document.Sections[0].Tables[26] as Syncfusion.DocIO.DLS.WTable;
                if (i < spr80GGA_Sheet1.NonEmptyRowCount - 1)
                    testh.AddRow(true, true);

                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 1]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 2]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 3]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 1].Text + "  " + spr80GGA_Sheet1.Cells[i, 2].Text + "  " + spr80GGA_Sheet1.Cells[i, 3].Text + "  " + spr80GGA_Sheet1.Cells[i, 4].Text + "  " + spr80GGA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 4]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 5]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 6]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 7]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 8]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(charFormat);
            }

            bookmarksNavigator.MoveToBookmark("Sch80GGADIC");
            bookmarksNavigator.InsertText(txt80GGACash.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GGADIOM");
            bookmarksNavigator.InsertText(txt80GGAOthMode.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GGATotDontn");
            bookmarksNavigator.InsertText(txt80GGADonation.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GGATotal2");
            bookmarksNavigator.InsertText(txt80GGAEligibleDon.Text).ApplyCharacterFormat(charFormat);

            j = 0;
            for (i = 0; i <= spr80GGC_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 4;

                Syncfusion.DocIO.DLS.WTable testi = document.Sections[0].Tables[28] as Syncfusion.DocIO.DLS.WTable;
                if (i < spr80GGC_Sheet1.NonEmptyRowCount - 1)
                    testi.AddRow(true, true);

                ((Syncfusion.DocIO.DLS.WTextBody)testi[j, 0]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testi[j, 1]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testi[j, 2]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testi[j, 3]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testi[j, 4]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testi[j, 5]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testi[j, 6]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testi[j, 7]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(charFormat);
            }

            bookmarksNavigator.MoveToBookmark("Sch80GGCCash");
            bookmarksNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GGCOther");
            bookmarksNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GGCTotal");
            bookmarksNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("Sch80GGCEligible");
            bookmarksNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(charFormat);

            j = 0;
            for (i = 0; i <= spr80DD_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;

                Syncfusion.DocIO.DLS.WTable testj = document.Sections[0].Tables[30] as Syncfusion.DocIO.DLS.WTable;
                if (i < spr80DD_Sheet1.NonEmptyRowCount - 1)
                    testj.AddRow(true, true);

                ((Syncfusion.DocIO.DLS.WTextBody)testj[j, 0]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testj[j, 1]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testj[j, 2]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testj[j, 3]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testj[j, 4]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testj[j, 5]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testj[j, 6]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testj[j, 7]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testj[j, 8]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(charFormat);
            }

            j = 0;
            for (i = 0; i <= spr80U_Sheet1.NonEmptyRowCount - 1; i++)
            {
                j = i + 3;

                Syncfusion.DocIO.DLS.WTable testh = document.Sections[0].Tables[31] as Syncfusion.DocIO.DLS.WTable;
                if (i < spr80U_Sheet1.NonEmptyRowCount - 1)
                    testh.AddRow(true, true);

                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 0]).AddParagraph().AppendText(System.Convert.ToString(i + 1)).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 1]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 2]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 3]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 4]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(charFormat);
                ((Syncfusion.DocIO.DLS.WTextBody)testh[j, 5]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(charFormat);
            }

            bookmarksNavigator.MoveToBookmark("VerFullName");
            bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(charFormat);
            bookmarksNavigator.MoveToBookmark("VerFatherName");
            bookmarksNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(charFormat);
            bookmarksNavigator.MoveToBookmark("PAN");
            bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(charFormat);

            bookmarksNavigator.MoveToBookmark("VerPlace");
            bookmarksNavigator.InsertText(txtFormPlace.Text).ApplyCharacterFormat(charFormat);
            bookmarksNavigator.MoveToBookmark("VerDate");
            bookmarksNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(charFormat);
            bookmarksNavigator.MoveToBookmark("Capacity");
            bookmarksNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(charFormat);
            bookmarksNavigator.MoveToBookmark("TRPName");
            bookmarksNavigator.InsertText(txtNameOfTRP.Text).ApplyCharacterFormat(charFormat);
            bookmarksNavigator.MoveToBookmark("TRPAmount");
            bookmarksNavigator.InsertText(txtTRPAmount.Text).ApplyCharacterFormat(charFormat);
            bookmarksNavigator.MoveToBookmark("TRPNo");
            bookmarksNavigator.InsertText(txtTRPIDNo.Text).ApplyCharacterFormat(charFormat);
            int rowCount = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (int inc = 0; inc <= rowCount; inc++)
            {
                if (string.Compare(sprDeduction_Sheet1.Cells[inc, 0].Text, "", false) != 0)
                {
                    string bookM = "";
                    string getMarkName = sprDeduction_Sheet1.Cells[inc, 0].Text;
                    switch (getMarkName ?? "")
                    {
                        case "80C":
                            {
                                bookM = "PartC80C";
                                break;
                            }

                        case "80CCC":
                            {
                                bookM = "PartC80CCC";
                                break;
                            }

                        case "80CCDEmployeeOrSE":
                            {
                                bookM = "PartC80CCD1";
                                break;
                            }

                        case "80CCDEmployer":
                            {
                                bookM = "PartC80CCD2";
                                break;
                            }

                        case "80CCD1B":
                            {
                                bookM = "PartC80CCD1B";
                                break;
                            }

                        case "80DD":
                            {
                                bookM = "PartC80DD";
                                break;
                            }

                        case "80DDB":
                            {
                                bookM = "PartC80DDB";
                                break;
                            }

                        case "80E":
                            {
                                bookM = "PartC80E";
                                break;
                            }

                        case "80EE":
                            {
                                bookM = "PartC80EE";
                                break;
                            }

                        case "80G":
                            {
                                bookM = "PartC80G";
                                break;
                            }

                        case "80GG":
                            {
                                bookM = "PartC80GG";
                                break;
                            }

                        case "80GGA":
                            {
                                bookM = "PartC80GGA";
                                break;
                            }

                        case "80GGC":
                            {
                                bookM = "PartC80GGC";
                                break;
                            }

                        case "80TTA":
                            {
                                bookM = "PartC80TTA";
                                break;
                            }

                        case "80TTB":
                            {
                                bookM = "PartC80TTB";
                                break;
                            }

                        case "80U":
                            {
                                bookM = "PartC80U";
                                break;
                            }

                        case "80EEA":
                            {
                                bookM = "PartC80EEA";
                                break;
                            }

                        case "80EEB":
                            {
                                bookM = "PartC80EEB";
                                break;
                            }

                        case "80D":
                            {
                                bookM = "PartC80D";
                                break;
                            }
                    }

                    bookmarksNavigator.MoveToBookmark(bookM);
                    bookmarksNavigator.InsertText(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(sprDeduction_Sheet1.Cells[inc, 2].Value))).ApplyCharacterFormat(charFormat);
                }
            }

            bookmarksNavigator.MoveToBookmark("PartCTotalDeduction");
            bookmarksNavigator.InsertText(txtTotalDeduction.Text).ApplyCharacterFormat(charFormat);
            bookmarksNavigator.MoveToBookmark("PartCTotalIncome");
            bookmarksNavigator.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(charFormat);
            if (chkprintdate.Checked)
            {
                bookmarksNavigator.MoveToBookmark("FooterPrintdate");
                bookmarksNavigator.InsertText("Printed by GalreRen-" + System.DateTime.Now.ToString()).ApplyCharacterFormat(charFormat);
            }
            document.Save(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString() + ".docx");
            if (chkPDF.Checked)
            {
                TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString());
            }
            else
            {
                System.Diagnostics.Process.Start(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString() + ".docx");
            }

            this.Cursor = Cursors.Default;
        }
    }
}
