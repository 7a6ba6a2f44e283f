using System;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;

namespace ElveTra
{
    public partial class frmITR1_25 : global::System.Windows.Forms.Form
    {
        public void PopulateITRSync()
        {
            short previewRow = 0;

            Cursor = Cursors.WaitCursor;
            if (string.Compare(txtPAN.Text, "", false) == 0)
            {
                Cursor = Cursors.Default;
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }
            WordDocument doc = new WordDocument(Application.StartupPath + @"\Report\ITR1-25", FormatType.Docx);
            BookmarksNavigator bookmarksNavigator = new BookmarksNavigator(doc);
            WCharacterFormat ch = new WCharacterFormat(doc);
            ch.Bold = true;
            ch.FontSize = 9;
            ch.FontName = "Times New Roman";
            // Name header
            string headerName = txtFirstName.Text;
            if (string.Compare(txtMiddleName.Text, "", false) != 0)
            {
                headerName = headerName + " " + txtMiddleName.Text;
            }
            if (string.Compare(txtLastName.Text, "", false) != 0)
            {
                headerName = headerName + " " + txtLastName.Text;
            }

            bookmarksNavigator.MoveToBookmark("FooterName");
            bookmarksNavigator.InsertText(headerName + " " + TPITRMod1.strAY).ApplyCharacterFormat(ch);

            // Part A
            bookmarksNavigator.MoveToBookmark("PIName");
            bookmarksNavigator.InsertText(headerName).ApplyCharacterFormat(ch);  //Name
            bookmarksNavigator.MoveToBookmark("PIPAN");
            bookmarksNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(ch);  //PAN
            bookmarksNavigator.MoveToBookmark("PIFlat");
            bookmarksNavigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(ch);  //Flat/Doorno
            bookmarksNavigator.MoveToBookmark("PIPremises");
            bookmarksNavigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(ch);  //Premises
            bookmarksNavigator.MoveToBookmark("PIRoad");
            bookmarksNavigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(ch); //Road/Streetname
            bookmarksNavigator.MoveToBookmark("PIArea");
            bookmarksNavigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(ch); //Areaname
            bookmarksNavigator.MoveToBookmark("PICity");
            bookmarksNavigator.InsertText(txtCity.Text).ApplyCharacterFormat(ch);  //CityName
            bookmarksNavigator.MoveToBookmark("PIDOB");
            bookmarksNavigator.InsertText(mskDOB.Text).ApplyCharacterFormat(ch);  //DateOfBirth
            bookmarksNavigator.MoveToBookmark("PIState");
            bookmarksNavigator.InsertText(cboState.Text).ApplyCharacterFormat(ch);  //StateName
            bookmarksNavigator.MoveToBookmark("PIPIN");
            bookmarksNavigator.InsertText(txtPIN.Text).ApplyCharacterFormat(ch);
            if (cboEmployerCategory.SelectedIndex == 0)
            {
                bookmarksNavigator.MoveToBookmark("PIGovt");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            else if (cboEmployerCategory.SelectedIndex == 1)
            {
                bookmarksNavigator.MoveToBookmark("PISGovt");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            else if (cboEmployerCategory.SelectedIndex == 2)
            {
                bookmarksNavigator.MoveToBookmark("PIPSU");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            else if (cboEmployerCategory.SelectedIndex == 3)
            {
                bookmarksNavigator.MoveToBookmark("PIPensionersCG");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            else if (cboEmployerCategory.SelectedIndex == 4)
            {
                bookmarksNavigator.MoveToBookmark("PIPensionersSG");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            else if (cboEmployerCategory.SelectedIndex == 5)
            {
                bookmarksNavigator.MoveToBookmark("PIPensionersPSU");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            else if (cboEmployerCategory.SelectedIndex == 6)
            {
                bookmarksNavigator.MoveToBookmark("PIPensionersOTH");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            else if (cboEmployerCategory.SelectedIndex == 7)
            {
                bookmarksNavigator.MoveToBookmark("PIOther");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            else if (cboEmployerCategory.SelectedIndex == 8)
            {
                bookmarksNavigator.MoveToBookmark("PINA");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }

            bookmarksNavigator.MoveToBookmark("PIEmail");
            bookmarksNavigator.InsertText(txtEmail.Text).ApplyCharacterFormat(ch); //EmailID
            bookmarksNavigator.MoveToBookmark("PIMobNo");
            bookmarksNavigator.InsertText(txtMobileNo1.Text).ApplyCharacterFormat(ch);  //MobileNumber

            switch (cboReturnCode.Text ?? "")
            {
                case "11-On or Before due date u/s 139(1)":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode1");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
                case "12-Belated u/s 139(4)":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode2");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
                case "13-In Response to Notice u/s 142(1)":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode3");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
                case "14-In Response to Notice u/s 148":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode4");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
                case "15-Response to Notice u/s 153A":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode5");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
                case "16-Response to Notice u/s 153C":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode6");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
                case "17-Revised u/s 139(5)":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode7");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
                case "18-Defective u/s 139(9)":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode8");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
                case "20-u/s 119(2)(b)":
                    {
                        bookmarksNavigator.MoveToBookmark("returncode9");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
            }
            bookmarksNavigator.MoveToBookmark("ITRDueDate");
            bookmarksNavigator.InsertText(cboITRDueDate.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("NewTaxRegimeOut");
            if (string.Compare(cboNewregmOUT.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.InsertText("Yes").ApplyCharacterFormat(ch);
            }
            else
            {
                bookmarksNavigator.InsertText("No").ApplyCharacterFormat(ch);
            }

            if (string.Compare(cboSevenProvo.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("incomeunder139Yes");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            else if (string.Compare(cboSevenProvo.Text, "No", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("incomeunder139No");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            if (string.Compare(cboTravelExpenses.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("exceeding2lakhsYes");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                bookmarksNavigator.MoveToBookmark("amount2");
                bookmarksNavigator.InsertText(txtTravelExpenses.Text).ApplyCharacterFormat(ch);
            }
            else if (string.Compare(cboTravelExpenses.Text, "No", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("exceeding2lakhsNo");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }

            if (string.Compare(cboElectric.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("exceeding1lakhsYes");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                bookmarksNavigator.MoveToBookmark("amount3");
                bookmarksNavigator.InsertText(txtElectric.Text).ApplyCharacterFormat(ch);
            }
            else if (string.Compare(cboElectric.Text, "No", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("exceeding1lakhsNo");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            if (string.Compare(cboclauseiv7provisio139i.Text, "Yes", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("clauseiv7provisio139iYes");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            else if (string.Compare(cboclauseiv7provisio139i.Text, "No", false) == 0)
            {
                bookmarksNavigator.MoveToBookmark("clauseiv7provisio139iNo");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }

            var loopTo1 = sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo1; i++)
            {
                j = i + 1;
                IWTable table = doc.Sections[0].Tables[2];
                if (i < sprclauseiv7provisio139iType_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }

                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprclauseiv7provisio139iType_Sheet1.Cells[i, 0].Text)
                                        .ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprclauseiv7provisio139iType_Sheet1.Cells[i, 1].Text)
                                        .ApplyCharacterFormat(ch);
            }

            bookmarksNavigator.MoveToBookmark("PIReceiptNo");
            bookmarksNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(ch);  //Receipt number of 139(1) return

            bookmarksNavigator.MoveToBookmark("DateOfFilingOriReturn");
            bookmarksNavigator.InsertText(txtRetDate.Text).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("DateOfResponce");    //Response to Notice
            bookmarksNavigator.InsertText(mskNoticeDate.Text).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("NoticeNumber");    //Response to Notice
            bookmarksNavigator.InsertText(txtNoticeNumber.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("PIAadhaar");
            bookmarksNavigator.InsertText(txtAadharNo.Text).ApplyCharacterFormat(ch);

            // Part B
            bookmarksNavigator.MoveToBookmark("GrossSal");
            bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalPer.Text))).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("Sal17_1");
            bookmarksNavigator.InsertText(txtSal.Text).ApplyCharacterFormat(ch);  //Sch1A
            bookmarksNavigator.MoveToBookmark("Sal17_2");
            bookmarksNavigator.InsertText(txtSalPer.Text).ApplyCharacterFormat(ch);  //sch2A
            bookmarksNavigator.MoveToBookmark("Sal17_3");
            bookmarksNavigator.InsertText(txtSalLieu.Text).ApplyCharacterFormat(ch);  //sch3A
            bookmarksNavigator.MoveToBookmark("Sal17_3");
            bookmarksNavigator.InsertText(txtSalLieu.Text).ApplyCharacterFormat(ch);  //sch3A
            bookmarksNavigator.MoveToBookmark("incomeundercontry89N");
            bookmarksNavigator.InsertText(txtSalNotified89A.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("incomeunderothcontry89N");
            bookmarksNavigator.InsertText(txtSalOthNotified89A.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("SalNet");
            bookmarksNavigator.InsertText(txtSalNet.Text).ApplyCharacterFormat(ch);  //TotalSal17

            // Allowance
            j = 0;
            var loopTo2 = sprSalAllowance_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo2; i++)
            {
                j = i + 1;
                IWTable table = doc.Sections[0].Tables[4];
                table.AddRow(true, true);
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprSalAllowance_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
            }
            bookmarksNavigator.MoveToBookmark("SalAllow");
            bookmarksNavigator.InsertText(txtSalAllow.Text).ApplyCharacterFormat(ch); //SumSchC

            bookmarksNavigator.MoveToBookmark("SalDed16");
            bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text))).ApplyCharacterFormat(ch); //TotOtherSSal16

            bookmarksNavigator.MoveToBookmark("SalStdDed");
            bookmarksNavigator.InsertText(txtSal16iaDed.Text).ApplyCharacterFormat(ch);  //StandardDeduc16ia
            bookmarksNavigator.MoveToBookmark("Salded89A");
            bookmarksNavigator.InsertText(txtIncreliefus89A.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("SalEW");
            bookmarksNavigator.InsertText(txtSal16iiDed.Text).ApplyCharacterFormat(ch); //EntertainmentAllwn16i
            bookmarksNavigator.MoveToBookmark("SalPT");
            bookmarksNavigator.InsertText(txtSal16iiiDed.Text).ApplyCharacterFormat(ch); //ProfessionalTax16iii

            bookmarksNavigator.MoveToBookmark("PartB1");
            bookmarksNavigator.InsertText(txtSalIncome.Text).ApplyCharacterFormat(ch);
            // House property
            if (cboHPType.SelectedIndex == 0)
            {
                bookmarksNavigator.MoveToBookmark("chkLetOut");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            else if (cboHPType.SelectedIndex == 1)
            {
                bookmarksNavigator.MoveToBookmark("chkSelfOccupied");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }
            else if (cboHPType.SelectedIndex == 2)
            {
                bookmarksNavigator.MoveToBookmark("chkDeemedLetOut");
                bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
            }

            bookmarksNavigator.MoveToBookmark("HPGross");
            bookmarksNavigator.InsertText(txtHPRent.Text).ApplyCharacterFormat(ch);  //AnnualValue
            bookmarksNavigator.MoveToBookmark("HPLocal");
            bookmarksNavigator.InsertText(txtHPMuncipal.Text).ApplyCharacterFormat(ch);  //LocalTaxPaid
            bookmarksNavigator.MoveToBookmark("HPAnnual");
            bookmarksNavigator.InsertText(txtHPAnnu.Text).ApplyCharacterFormat(ch);  //NetAnnualVal
            bookmarksNavigator.MoveToBookmark("HP30");
            bookmarksNavigator.InsertText(txtHP30.Text).ApplyCharacterFormat(ch);  //StandardDeduction30
            bookmarksNavigator.MoveToBookmark("HPInterest");
            bookmarksNavigator.InsertText(txtHpInterest.Text).ApplyCharacterFormat(ch);  //InterestPertainingPayable
            bookmarksNavigator.MoveToBookmark("HPArrears");
            bookmarksNavigator.InsertText(txtHPUnrealiseRent.Text).ApplyCharacterFormat(ch);  //ArrearsUnreliseRent25a
            bookmarksNavigator.MoveToBookmark("PartB2");
            bookmarksNavigator.InsertText(txtHouseIncome.Text).ApplyCharacterFormat(ch);  //TotalIncomeFromHouse25b25c25d
            // Other sources
            j = 0;
            var loopTo3 = sprOS_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo3; i++)
            {
                j = i + 1;
                IWTable table = doc.Sections[0].Tables[6];
                table.AddRow(true, true);
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprOS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
            }
            bookmarksNavigator.MoveToBookmark("PartB3");
            bookmarksNavigator.InsertText(txtOtherIncome.Text).ApplyCharacterFormat(ch); //TotalIncomeFromOS
            bookmarksNavigator.MoveToBookmark("Ded57iia");
            bookmarksNavigator.InsertText(txtDed57iia.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Ded89Aiia");
            bookmarksNavigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("PartB4");
            bookmarksNavigator.InsertText(txtGrossTotalIncome.Text).ApplyCharacterFormat(ch); //GrossTotalIncome

            bookmarksNavigator.MoveToBookmark("PartB5");
            bookmarksNavigator.InsertText(txtGrossTotalIncomeinLTCG112a.Text).ApplyCharacterFormat(ch);

            // Exempt income
            j = 0;
            var loopTo4 = sprExemptIncome_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo4; i++)
            {
                j = i + 2;
                IWTable table = doc.Sections[0].Tables[10];
                table.AddRow(true, true);
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprExemptIncome_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
            }

            bookmarksNavigator.MoveToBookmark("CGSale");
            bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(txtCGSale.Text))).ApplyCharacterFormat(ch); //Sale

            bookmarksNavigator.MoveToBookmark("CGCOA");
            bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(txtCGCost.Text))).ApplyCharacterFormat(ch); //Cost of Acquisition

            bookmarksNavigator.MoveToBookmark("LTCG112A");
            bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(txtLTCG112A.Text))).ApplyCharacterFormat(ch); //LTCG Income U/S 112 A

            // Schedule BA
            if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
            {
                short loopTo5 = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1);
                for (short k = 0; k <= loopTo5; k++)
                {
                    j = k + 2;
                    IWTable table = doc.Sections[0].Tables[12];
                    table.AddRow(true, true);
                    ((WTextBody)table[j, 1]).AddParagraph().AppendText(Conversions.ToString(k + 1)).ApplyCharacterFormat(ch);
                    ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[k, 0].Text).ApplyCharacterFormat(ch);
                    ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[k, 1].Text).ApplyCharacterFormat(ch);
                    ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[k, 2].Text).ApplyCharacterFormat(ch);
                    ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprSchBA_Sheet1.Cells[k, 3].Text).ApplyCharacterFormat(ch);
                    if (string.Compare(sprSchBA_Sheet1.Cells[k, 4].Text, "Yes", false) == 0)
                    {
                        ((WTextBody)table[j, 6]).AddParagraph().AppendText("√").ApplyCharacterFormat(ch);
                    }
                }
            }

            // Tax Payment
            j = 0;
            var loopTo6 = sprTxPayment_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo6; i++)
            {
                j = i + 3;
                IWTable table = doc.Sections[0].Tables[13];
                table.AddRow(true, true);
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprTxPayment_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
            }

            // Tax Details
            sprPreviewTDS_Sheet1.RowCount = 0;
            sprPreviewTDS_Sheet1.RowCount = sprTDS16AB_Sheet1.NonEmptyRowCount + sprTDS16A_Sheet1.NonEmptyRowCount + sprTDS26QC_Sheet1.NonEmptyRowCount + sprTCS_Sheet1.NonEmptyRowCount;
            var loopTo7 = sprTDS16AB_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo7; i++)
            {
                sprPreviewTDS_Sheet1.Cells[previewRow, 0].Text = sprTDS16AB_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 1].Text = sprTDS16AB_Sheet1.Cells[i, 1].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 2].Text = sprTDS16AB_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 4].Text = sprTDS16AB_Sheet1.Cells[i, 3].Text;
                previewRow = (short)(previewRow + 1);
            }

            var loopTo8 = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo8; i++)
            {
                sprPreviewTDS_Sheet1.Cells[previewRow, 0].Text = sprTDS16A_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 1].Text = sprTDS16A_Sheet1.Cells[i, 1].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 2].Text = sprTDS16A_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 3].Text = sprTDS16A_Sheet1.Cells[i, 3].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 4].Text = sprTDS16A_Sheet1.Cells[i, 4].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 5].Text = sprTDS16A_Sheet1.Cells[i, 5].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 6].Text = sprTDS16A_Sheet1.Cells[i, 6].Text;
                previewRow = (short)(previewRow + 1);
            }

            var loopTo9 = sprTDS26QC_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo9; i++)
            {
                sprPreviewTDS_Sheet1.Cells[previewRow, 0].Text = sprTDS26QC_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 1].Text = sprTDS26QC_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 2].Text = sprTDS26QC_Sheet1.Cells[i, 3].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 3].Text = sprTDS26QC_Sheet1.Cells[i, 4].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 4].Text = sprTDS26QC_Sheet1.Cells[i, 5].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 5].Text = sprTDS26QC_Sheet1.Cells[i, 6].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 6].Text = sprTDS16A_Sheet1.Cells[i, 7].Text;
                previewRow = (short)(previewRow + 1);
            }

            var loopTo10 = sprTCS_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo10; i++)
            {
                sprPreviewTDS_Sheet1.Cells[previewRow, 0].Text = sprTCS_Sheet1.Cells[i, 0].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 1].Text = sprTCS_Sheet1.Cells[i, 1].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 2].Text = sprTCS_Sheet1.Cells[i, 2].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 3].Text = sprTCS_Sheet1.Cells[i, 3].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 4].Text = sprTCS_Sheet1.Cells[i, 4].Text;
                sprPreviewTDS_Sheet1.Cells[previewRow, 5].Text = sprTCS_Sheet1.Cells[i, 5].Text;
                previewRow = (short)(previewRow + 1);
            }
            j = 0;
            var loopTo11 = sprPreviewTDS_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo11; i++)
            {
                j = i + 3;
                IWTable table = doc.Sections[0].Tables[14];
                table.AddRow(true, true);
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(sprPreviewTDS_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(ch);
            }
            bookmarksNavigator.MoveToBookmark("TaxOnTotalIncome");
            bookmarksNavigator.InsertText(txtTaxPayableIncome.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Rebate87A");
            bookmarksNavigator.InsertText(txt87A.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("TaxAfterRebate");
            bookmarksNavigator.InsertText(txtTaxPayableAfterRebate.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("CessD3");
            bookmarksNavigator.InsertText(txtEducationCess.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("TotTaxAndCess");
            bookmarksNavigator.InsertText(txtTaxPlusSCEduCess.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Relief");
            bookmarksNavigator.InsertText(txtRelief89.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Int234A");
            bookmarksNavigator.InsertText(txtInterest234A.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Int234B");
            bookmarksNavigator.InsertText(txtInterest234B.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Int234C");
            bookmarksNavigator.InsertText(txtInterest234C.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Fee234F");
            bookmarksNavigator.InsertText(txtInterest234F.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("TotTaxIntrest");
            bookmarksNavigator.InsertText(txtTotTxplsIntrst.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("TotTaxPaid");
            bookmarksNavigator.InsertText(txtTotalTaxPaid.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("AmountPayable");
            bookmarksNavigator.InsertText(txtTaxPayable.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Refund");
            bookmarksNavigator.InsertText(txtRefund.Text).ApplyCharacterFormat(ch);
            // Schedule OS accrual
            if (sprOSAccruDtls_Sheet1.NonEmptyRowCount > 0)
            {
                short loopTo12 = (short)(sprOSAccruDtls_Sheet1.NonEmptyRowCount - 1);
                for (short k = 0; k <= loopTo12; k++)
                {
                    j = k + 3;
                    IWTable table = doc.Sections[0].Tables[15];
                    ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[k, 1].Text).ApplyCharacterFormat(ch);
                    ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[k, 2].Text).ApplyCharacterFormat(ch);
                    ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[k, 3].Text).ApplyCharacterFormat(ch);
                    ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[k, 4].Text).ApplyCharacterFormat(ch);
                    ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[k, 5].Text).ApplyCharacterFormat(ch);
                }
            }

            // Schedule 80D
            string scd80D1Flag = cboSeniorCitizenFlag.Text;
            switch (scd80D1Flag)
            {
                case "Yes":
                    {
                        bookmarksNavigator.MoveToBookmark("Sch80D1Y");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
                case "No":
                    {
                        bookmarksNavigator.MoveToBookmark("Sch80D1N");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
                case "Not claiming for Self/ Family":
                    {
                        bookmarksNavigator.MoveToBookmark("Sch80D1NotClaim");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
            }

            string scd80D2Flag = cboParentsSeniorCitizenFlag.Text;
            switch (scd80D2Flag)
            {
                case "Yes":
                    {
                        bookmarksNavigator.MoveToBookmark("Sch80D2Y");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
                case "No":
                    {
                        bookmarksNavigator.MoveToBookmark("Sch80D2N");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
                case "Not claiming for Parents":
                    {
                        bookmarksNavigator.MoveToBookmark("Sch80D2NotClaim");
                        bookmarksNavigator.InsertText("√").ApplyCharacterFormat(ch);
                        break;
                    }
            }

            bookmarksNavigator.MoveToBookmark("Sch80D1a");
            bookmarksNavigator.InsertText(txtSelfAndFamily.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80D1ai");
            bookmarksNavigator.InsertText(txtHealthInsPremSlfFam.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80D1aii");
            bookmarksNavigator.InsertText(txtPrevHlthChckUpSlfFam.Text).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("Sch80D1b");
            bookmarksNavigator.InsertText(txtSelfAndFamilySeniorCitizen.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80D1bi");
            bookmarksNavigator.InsertText(txtHlthInsPremSlfFamSrCtzn.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80D1bii");
            bookmarksNavigator.InsertText(txtPrevHlthChckUpSlfFamSrCtzn.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80D1biii");
            bookmarksNavigator.InsertText(txtMedicalExpSlfFamSrCtzn.Text).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("Sch80D2a");
            bookmarksNavigator.InsertText(txtParents.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80D2ai");
            bookmarksNavigator.InsertText(txtHlthInsPremParents.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80D2aii");
            bookmarksNavigator.InsertText(txtPrevHlthChckUpParents.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80D2b");
            bookmarksNavigator.InsertText(txtParentsSeniorCitizen.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80D2bi");
            bookmarksNavigator.InsertText(txtHlthInsPremParentsSrCtzn.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80D2bii");
            bookmarksNavigator.InsertText(txtPrevHlthChckUpParentsSrCtzn.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80D2biii");
            bookmarksNavigator.InsertText(txtMedicalExpParentsSrCtzn.Text).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("Sch80D3");
            bookmarksNavigator.InsertText(txtEligibleAmountOfDedn.Text).ApplyCharacterFormat(ch);

            // Schedule 80G
            // 80G(OTHRED)
            j = 0;
            var loopTo13 = spr80GA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo13; i++)
            {
                j = i + 3;
                IWTable table = doc.Sections[0].Tables[18];
                if (i < spr80GA_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 0].Text + "  " + spr80GA_Sheet1.Cells[i, 1].Text + "  " + spr80GA_Sheet1.Cells[i, 2].Text + "  " + spr80GA_Sheet1.Cells[i, 3].Text + "  " + spr80GA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(ch);
            }
            bookmarksNavigator.MoveToBookmark("Sch80GATotal1");
            bookmarksNavigator.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GATotal2");
            bookmarksNavigator.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GATotal3");
            bookmarksNavigator.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GATotal4");
            bookmarksNavigator.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(ch);

            // 80G(100PROT)
            j = 0;
            var loopTo14 = spr80GB_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo14; i++)
            {
                j = i + 3;
                IWTable table = doc.Sections[0].Tables[20];
                if (i < spr80GB_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 0].Text + "  " + spr80GB_Sheet1.Cells[i, 1].Text + "  " + spr80GB_Sheet1.Cells[i, 2].Text + "  " + spr80GB_Sheet1.Cells[i, 3].Text + "  " + spr80GB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(ch);
            }
            bookmarksNavigator.MoveToBookmark("Sch80GBTotal1");
            bookmarksNavigator.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GBTotal2");
            bookmarksNavigator.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GBTotal3");
            bookmarksNavigator.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GBTotal4");
            bookmarksNavigator.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(ch);
            // 80G(50NOTPROT)
            j = 0;
            var loopTo15 = spr80GC_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo15; i++)
            {
                j = i + 3;
                IWTable table = doc.Sections[0].Tables[22];
                if (i < spr80GC_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 0].Text + "  " + spr80GC_Sheet1.Cells[i, 1].Text + "  " + spr80GC_Sheet1.Cells[i, 2].Text + "  " + spr80GC_Sheet1.Cells[i, 3].Text + "  " + spr80GC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(ch);
            }
            bookmarksNavigator.MoveToBookmark("Sch80GCTotal1");
            bookmarksNavigator.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GCTotal2");
            bookmarksNavigator.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GCTotal3");
            bookmarksNavigator.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GCTotal4");
            bookmarksNavigator.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(ch);
            // 80G(50PROT)
            j = 0;
            var loopTo16 = spr80GD_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo16; i++)
            {
                j = i + 3;
                IWTable table = doc.Sections[0].Tables[24];
                if (i < spr80GD_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 0].Text + "  " + spr80GD_Sheet1.Cells[i, 1].Text + "  " + spr80GD_Sheet1.Cells[i, 2].Text + "  " + spr80GD_Sheet1.Cells[i, 3].Text + "  " + spr80GD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(ch);
            }
            bookmarksNavigator.MoveToBookmark("Sch80GDTotal1");
            bookmarksNavigator.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GDTotal2");
            bookmarksNavigator.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GDTotal3");
            bookmarksNavigator.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GDTotal4");
            bookmarksNavigator.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(ch);

            // Schedule 80G Total
            bookmarksNavigator.MoveToBookmark("Sch80GETotal1");
            bookmarksNavigator.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GETotal2");
            bookmarksNavigator.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GETotal3");
            bookmarksNavigator.InsertText(txtTotalDonat80G.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GETotal4");
            bookmarksNavigator.InsertText(txtTotEligibleDonat80G.Text).ApplyCharacterFormat(ch);

            // 80GGA
            j = 0;
            var loopTo17 = spr80GGA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo17; i++)
            {
                j = i + 2;
                IWTable table = doc.Sections[0].Tables[27];
                if (i < spr80GGA_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 1].Text + "  " + spr80GGA_Sheet1.Cells[i, 2].Text + "  " + spr80GGA_Sheet1.Cells[i, 3].Text + "  " + spr80GGA_Sheet1.Cells[i, 4].Text + "  " + spr80GGA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(ch);
            }

            bookmarksNavigator.MoveToBookmark("Sch80GGADIC");
            bookmarksNavigator.InsertText(txt80GGACash.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GGADIOM");
            bookmarksNavigator.InsertText(txt80GGAOthMode.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GGATotDontn");
            bookmarksNavigator.InsertText(txt80GGADonation.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GGATotal2");
            bookmarksNavigator.InsertText(txt80GGAEligibleDon.Text).ApplyCharacterFormat(ch);
            // 80GGC
            j = 0;
            var loopTo18 = spr80GGC_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo18; i++)
            {
                j = i + 4;
                IWTable table = doc.Sections[0].Tables[29];
                if (i < spr80GGC_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80GGC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(ch);
            }
            bookmarksNavigator.MoveToBookmark("Sch80GGCCash");
            bookmarksNavigator.InsertText(txt80GGCCash.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GGCOther");
            bookmarksNavigator.InsertText(txt80GGCOther.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GGCTotal");
            bookmarksNavigator.InsertText(txt80GGCTotal.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Sch80GGCEligible");
            bookmarksNavigator.InsertText(txt80GGCeligibleamt.Text).ApplyCharacterFormat(ch);
            // 80DD
            j = 0;
            var loopTo19 = spr80DD_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo19; i++)
            {
                j = i + 3;
                IWTable table = doc.Sections[0].Tables[31];
                if (i < spr80DD_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(spr80DD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(ch);
            }

            // 80U
            j = 0;
            var loopTo20 = spr80U_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo20; i++)
            {
                j = i + 3;
                IWTable table = doc.Sections[0].Tables[32];
                if (i < spr80U_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(spr80U_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
            }

            // HRA
            bookmarksNavigator.MoveToBookmark("HRAWP");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[0, 1].Text).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("HRARecd");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[1, 1].Text).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("HRARentPaid");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[2, 1].Text).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("Salary171");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[3, 1].Text).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("Bsalary");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[4, 1].Text).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("DearAllwnc");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[5, 1].Text).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("Salary10per");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[6, 1].Text).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("Salary4050per");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[7, 1].Text).ApplyCharacterFormat(ch);

            bookmarksNavigator.MoveToBookmark("HRAAllow");
            bookmarksNavigator.InsertText(sprHRACalculation_Sheet1.Cells[8, 1].Text).ApplyCharacterFormat(ch);

            // 80C
            j = 0;
            var loopTo21 = spr80CDetails_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo21; i++)
            {
                j = i + 2;
                IWTable table = doc.Sections[0].Tables[34];
                if (i < spr80CDetails_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80CDetails_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
            }

            // Schedule 80D health insurance
            j = 0;
            var loopTo22 = spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo22; i++)
            {
                j = i + 2;
                IWTable table = doc.Sections[0].Tables[35];
                if (i < spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80DHealthIns1a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
            }

            j = 0;
            var loopTo23 = spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo23; i++)
            {
                j = i + 2;
                IWTable table = doc.Sections[0].Tables[36];
                if (i < spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80DHealthIns1b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
            }

            j = 0;
            var loopTo24 = spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo24; i++)
            {
                j = i + 2;
                IWTable table = doc.Sections[0].Tables[37];
                if (i < spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80DHealthIns2a_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
            }
            j = 0;
            var loopTo25 = spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo25; i++)
            {
                j = i + 2;
                IWTable table = doc.Sections[0].Tables[38];
                if (i < spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(spr80DHealthIns2b_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
            }
            // Schedule HP Interest
            j = 0;
            var loopTo26 = sprHPInterest_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo26; i++)
            {
                j = i + 2;
                IWTable table = doc.Sections[0].Tables[39];
                if (i < sprHPInterest_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(sprHPInterest_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(ch);
            }
            // Schedule 80E
            j = 0;
            var loopTo27 = sprInt80E_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo27; i++)
            {
                j = i + 2;
                IWTable table = doc.Sections[0].Tables[40];
                if (i < sprInt80E_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(sprInt80E_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(ch);
            }
            // 80EE
            j = 0;
            var loopTo28 = sprInt80EE_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo28; i++)
            {
                j = i + 2;
                IWTable table = doc.Sections[0].Tables[41];
                if (i < sprInt80EE_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(sprInt80EE_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(ch);
            }
            bookmarksNavigator.MoveToBookmark("StampValue80EEA");
            bookmarksNavigator.InsertText(txt80EEAStampValue.Text).ApplyCharacterFormat(ch);

            // 80EEA
            j = 0;
            var loopTo29 = sprInt80EEA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo29; i++)
            {
                j = i + 3;
                IWTable table = doc.Sections[0].Tables[42];
                if (i < sprInt80EEA_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(sprInt80EEA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(ch);
            }

            // 80EEB
            j = 0;
            var loopTo30 = sprInt80EEB_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo30; i++)
            {
                j = i + 2;
                IWTable table = doc.Sections[0].Tables[43];
                if (i < sprInt80EEB_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow(true, true);
                }
                ((WTextBody)table[j, 0]).AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 1]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 2]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 3]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 4]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 5]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 6]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 7]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(ch);
                ((WTextBody)table[j, 8]).AddParagraph().AppendText(sprInt80EEB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(ch);
            }
            // Verification
            bookmarksNavigator.MoveToBookmark("VerFullName");
            bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("VerFatherName");
            bookmarksNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("PAN");
            bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("VerPlace");
            bookmarksNavigator.InsertText(txtFormPlace.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("VerDate");
            bookmarksNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("Capacity");
            bookmarksNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("TRPName");
            bookmarksNavigator.InsertText(txtNameOfTRP.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("TRPAmount");
            bookmarksNavigator.InsertText(txtTRPAmount.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("TRPNo");
            bookmarksNavigator.InsertText(txtTRPIDNo.Text).ApplyCharacterFormat(ch);
            var loopTo31 = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (int k = 0; k <= loopTo31; k++)
            {
                if (string.Compare(sprDeduction_Sheet1.Cells[k, 0].Text, "", false) != 0)
                {
                    string cBookmarkName = "";
                    switch (sprDeduction_Sheet1.Cells[k, 0].Text ?? "")
                    {
                        case "80C":
                            {
                                cBookmarkName = "PartC80C";
                                break;
                            }
                        case "80CCC":
                            {
                                cBookmarkName = "PartC80CCC";
                                break;
                            }
                        case "80CCDEmployeeOrSE":
                            {
                                cBookmarkName = "PartC80CCD1";
                                break;
                            }
                        case "80CCDEmployer":
                            {
                                cBookmarkName = "PartC80CCD2";
                                break;
                            }
                        case "80CCD1B":
                            {
                                cBookmarkName = "PartC80CCD1B";
                                break;
                            }
                        case "80DD":
                            {
                                cBookmarkName = "PartC80DD";
                                break;
                            }
                        case "80DDB":
                            {
                                cBookmarkName = "PartC80DDB";
                                break;
                            }
                        case "80E":
                            {
                                cBookmarkName = "PartC80E";
                                break;
                            }
                        case "80EE":
                            {
                                cBookmarkName = "PartC80EE";
                                break;
                            }

                        case "80G":
                            {
                                cBookmarkName = "PartC80G";
                                break;
                            }
                        case "80GG":
                            {
                                cBookmarkName = "PartC80GG";
                                break;
                            }

                        case "80GGA":
                            {
                                cBookmarkName = "PartC80GGA";
                                break;
                            }

                        case "80GGC":
                            {
                                cBookmarkName = "PartC80GGC";
                                break;
                            }

                        case "80TTA":
                            {
                                cBookmarkName = "PartC80TTA";
                                break;
                            }

                        case "80TTB":
                            {
                                cBookmarkName = "PartC80TTB";
                                break;
                            }
                        case "80U":
                            {
                                cBookmarkName = "PartC80U";
                                break;
                            }
                        case "80EEA":
                            {
                                cBookmarkName = "PartC80EEA";
                                break;
                            }
                        case "80EEB":
                            {
                                cBookmarkName = "PartC80EEB";
                                break;
                            }
                        case "80D":
                            {
                                cBookmarkName = "PartC80D";
                                break;
                            }
                    }
                    bookmarksNavigator.MoveToBookmark(cBookmarkName);
                    bookmarksNavigator.InsertText(Conversions.ToString(Conversion.Val(sprDeduction_Sheet1.Cells[k, 2].Value))).ApplyCharacterFormat(ch);
                }
            }
            // Part C
            bookmarksNavigator.MoveToBookmark("PartCTotalDeduction");
            bookmarksNavigator.InsertText(txtTotalDeduction.Text).ApplyCharacterFormat(ch);
            bookmarksNavigator.MoveToBookmark("PartCTotalIncome");
            bookmarksNavigator.InsertText(txtTotalIncome.Text).ApplyCharacterFormat(ch);
            if (chkprintdate.Checked)
            {
                bookmarksNavigator.MoveToBookmark("FooterPrintdate");
                bookmarksNavigator.InsertText("Printed by GalreRen-" + DateTime.Now.ToString()).ApplyCharacterFormat(ch);
            }
            doc.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString() + ".docx");
            if (chkPDF.Checked)
            {
                string pdf = Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString();
                TPITRMod1.ConvertPDF(pdf);
            }
            else
            {
                Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + "ITR1 AY " + TPITRMod1.strAY.ToString() + ".docx");
            }
            Cursor = Cursors.Default;
        }
    }

}
