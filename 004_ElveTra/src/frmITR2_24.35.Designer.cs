using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        void WordOS(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {

            //Other Sources

            //Dividends
            bookmarkNavigator.MoveToBookmark("SchOS1a");
            bookmarkNavigator.InsertText(txtDividendsIncome.Text).ApplyCharacterFormat(characterformat);

            //Dividend from other than 2(22)(e)
            bookmarkNavigator.MoveToBookmark("SchOS1ai");
            bookmarkNavigator.InsertText(txtDividendOthThan22e.Text).ApplyCharacterFormat(characterformat);

            //Dividend u/s 2(22)(e)
            bookmarkNavigator.MoveToBookmark("SchOS1aii");
            bookmarkNavigator.InsertText(txtDividend22e.Text).ApplyCharacterFormat(characterformat);

            //Interest
            bookmarkNavigator.MoveToBookmark("SchOS1b");
            bookmarkNavigator.InsertText(txtInterestIncome.Text).ApplyCharacterFormat(characterformat);

            //Saving Bank Account
            bookmarkNavigator.MoveToBookmark("SchOS1b1");
            bookmarkNavigator.InsertText(txtOSbnksaving.Text).ApplyCharacterFormat(characterformat);

            //Term Deposit
            bookmarkNavigator.MoveToBookmark("SchOS1b2");
            bookmarkNavigator.InsertText(txtOSTermDeposit.Text).ApplyCharacterFormat(characterformat);

            //Refund of Income tax u/s 244A
            bookmarkNavigator.MoveToBookmark("SchOS1b3"); 
            bookmarkNavigator.InsertText(Conversion.Val(txtOSTaxRefund.Text).ToString()).ApplyCharacterFormat(characterformat);

            //Pass Income
            bookmarkNavigator.MoveToBookmark("SchOS1b4");
            bookmarkNavigator.InsertText(Conversion.Val(txtOSPassInc.Text).ToString()).ApplyCharacterFormat(characterformat);

            //Interest Income from Notified Infrastructure bonds
            //u/s 10(xvi)
            bookmarkNavigator.MoveToBookmark("SchOS1b5");
            bookmarkNavigator.InsertText(txtIntrstSec10XIFirstProviso.Text).ApplyCharacterFormat(characterformat);

            //Interest Income from Notified Infrastructure bonds
            //issued by NHAI and REC
            bookmarkNavigator.MoveToBookmark("SchOS1b6");
            bookmarkNavigator.InsertText(txtIntrstSec10XISecondProviso.Text).ApplyCharacterFormat(characterformat);

            //Interest on Debentures / Deposits in any co-operative society
            bookmarkNavigator.MoveToBookmark("SchOS1b7");
            bookmarkNavigator.InsertText(Conversion.Val(txtIntrstSec10XIIFirstProviso.Text).ToString()).ApplyCharacterFormat(characterformat);

            //Interest on Debentures/Deposits in any co-operative society - Resident
            bookmarkNavigator.MoveToBookmark("SchOS1b8");
            bookmarkNavigator.InsertText(Conversion.Val(txtIntrstSec10XIISecondProviso.Text).ToString()).ApplyCharacterFormat(characterformat);

            //Other Interest
            bookmarkNavigator.MoveToBookmark("SchOS1b9");
            bookmarkNavigator.InsertText(txtOSotherinterest.Text).ApplyCharacterFormat(characterformat);

            //Rent Income
            bookmarkNavigator.MoveToBookmark("SchOS1c");
            bookmarkNavigator.InsertText(txtRentalIncome.Text).ApplyCharacterFormat(characterformat);

            //Total Sec 56(2)(x)
            bookmarkNavigator.MoveToBookmark("SchOS1d");
            bookmarkNavigator.InsertText(txtTot562x.Text).ApplyCharacterFormat(characterformat);

                //Sec 56(2)(x) - Transferor case - Aggregate value of consideration is more than stamp duty value of property
                //Without consideration / For inadequate consideration?
                bookmarkNavigator.MoveToBookmark("SchOS1d1");
                bookmarkNavigator.InsertText(txtOSaggrtvaluewithoutcons562x.Text).ApplyCharacterFormat(characterformat);

                //Immovable Property - Without consideration
                bookmarkNavigator.MoveToBookmark("SchOS1d2");
                bookmarkNavigator.InsertText(txtimmovpropwithoutcons562x.Text).ApplyCharacterFormat(characterformat);

                //Immovable Property - For inadequate consideration
                bookmarkNavigator.MoveToBookmark("SchOS1d3");
                bookmarkNavigator.InsertText(txtimmovpropinadeqcons562x.Text).ApplyCharacterFormat(characterformat);

                //Any other property - Without consideration
                bookmarkNavigator.MoveToBookmark("SchOS1d4");
                bookmarkNavigator.InsertText(txtanyotherpropwithoutcons562x.Text).ApplyCharacterFormat(characterformat);

                //Any other property - For inadequate consideration
                bookmarkNavigator.MoveToBookmark("SchOS1d5");
                bookmarkNavigator.InsertText(txtanyotherpropinadeqcons562x.Text).ApplyCharacterFormat(characterformat);

            //Family Pension
            bookmarkNavigator.MoveToBookmark("SchOSFamilyPension");
            bookmarkNavigator.InsertText(txtFamilyPension.Text).ApplyCharacterFormat(characterformat);
            
            // Income and Tax Notified u/s 89A(2A)
            bookmarkNavigator.MoveToBookmark("SalNotified89A");
            bookmarkNavigator.InsertText(txtOSNotified89A.Text).ApplyCharacterFormat(characterformat);
            

            int row_index_OS;
            for (row_index_OS = 0; row_index_OS <= sprOS89A_Sheet1.NonEmptyRowCount - 1; row_index_OS += 1)
            {
                if ((sprOS89A_Sheet1.Cells[row_index_OS, 0].Text == "US-United States"))
                {
                    bookmarkNavigator.MoveToBookmark("OSUSA89A");
                    bookmarkNavigator.InsertText(sprOS89A_Sheet1.Cells[row_index_OS, 1].Text).ApplyCharacterFormat(characterformat);
                }
                if ((sprOS89A_Sheet1.Cells[row_index_OS, 0].Text == "UK-United Kingdom"))
                {
                    bookmarkNavigator.MoveToBookmark("OSUK89A");
                    bookmarkNavigator.InsertText(sprOS89A_Sheet1.Cells[row_index_OS, 1].Text).ApplyCharacterFormat(characterformat);
                }
                if ((sprOS89A_Sheet1.Cells[row_index_OS, 0].Text == "CA-Canada"))
                {
                    bookmarkNavigator.MoveToBookmark("OSCanada89A");
                    bookmarkNavigator.InsertText(sprOS89A_Sheet1.Cells[row_index_OS, 1].Text).ApplyCharacterFormat(characterformat);
                }
            }

           
            bookmarkNavigator.MoveToBookmark("SalOthNotified89A");
            bookmarkNavigator.InsertText(txtOSOthNotified89A.Text).ApplyCharacterFormat(characterformat);
            //Bookmark in Schedule Sys
            bookmarkNavigator.MoveToBookmark("schOS89AClaim");
            bookmarkNavigator.InsertText(txtIncomeNotifiedPrYr89AOS.Text).ApplyCharacterFormat(characterformat);

            // Bookmark in Sch OS
            // Sec 56(2)(xii)
            bookmarkNavigator.MoveToBookmark("schOS562Xii");
            bookmarkNavigator.InsertText(txtSec562XII.Text).ApplyCharacterFormat(characterformat);

            // Bookmark in Sch OS
            // Sec 56(2)(xiii)
            bookmarkNavigator.MoveToBookmark("schOS562Xiii");
            bookmarkNavigator.InsertText(txtSec562XIII.Text).ApplyCharacterFormat(characterformat);

            // Total of Other Income
            bookmarkNavigator.MoveToBookmark("SchOS1eTot");
            bookmarkNavigator.InsertText(txtOSOthers.Text).ApplyCharacterFormat(characterformat);
            //Other Income            
            int row_index_OSOther;
            for (row_index_OSOther = 0; row_index_OSOther <= sprOSOther_Sheet1.NonEmptyRowCount - 1; row_index_OSOther += 1)
            {
                short temp_OSTable;
                temp_OSTable = (short)(row_index_OSOther + 1);
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[39];
                if (row_index_OSOther < sprOSOther_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow();
                }
                table[temp_OSTable, 0].AddParagraph().AppendText((row_index_OSOther + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[temp_OSTable, 1].AddParagraph().AppendText(sprOSOther_Sheet1.Cells[row_index_OSOther, 0].Text).ApplyCharacterFormat(characterformat);
                table[temp_OSTable, 2].AddParagraph().AppendText(sprOSOther_Sheet1.Cells[row_index_OSOther, 1].Text).ApplyCharacterFormat(characterformat);
                temp_OSTable = (short)(temp_OSTable + 1);
            }

            // Dividend, Interest, Other Income in Sch OS
            bookmarkNavigator.MoveToBookmark("SchOS2");
            bookmarkNavigator.InsertText(Conversion.Val(txtOSTotSI.Text).ToString()).ApplyCharacterFormat(characterformat);

            // Winnings from Lotteries, puzzles, games in Sch OS
            bookmarkNavigator.MoveToBookmark("SchOS2a");
            bookmarkNavigator.InsertText(Conversion.Val(txtWinningFromLotteries.Text).ToString()).ApplyCharacterFormat(characterformat);

            //Bookmark in Schedule Sys Winnings in Sch OS from online games
            bookmarkNavigator.MoveToBookmark("schOS115BBJ");
            bookmarkNavigator.InsertText(Conversion.Val(txtWinningonlinegame.Text).ToString()).ApplyCharacterFormat(characterformat);

            //FBT & Covered u/s 115BB(Exhausting Total Income) in Sch OS
            bookmarkNavigator.MoveToBookmark("SchOS2b");
            bookmarkNavigator.InsertText(Conversion.Val(txtOSTot115BBE.Text).ToString()).ApplyCharacterFormat(characterformat);

            //Covered by Sec.115BB 68 in Sch OS
            bookmarkNavigator.MoveToBookmark("SchOS2b1");
            bookmarkNavigator.InsertText(Conversion.Val(txtOS68.Text).ToString()).ApplyCharacterFormat(characterformat);

            //Covered by Sec.115BB 69 in Sch OS
            bookmarkNavigator.MoveToBookmark("SchOS2b2");
            bookmarkNavigator.InsertText(Conversion.Val(txtOS69.Text).ToString()).ApplyCharacterFormat(characterformat);

            //Covered by Sec.115BB 69A in Sch OS
            bookmarkNavigator.MoveToBookmark("SchOS2b3");
            bookmarkNavigator.InsertText(Conversion.Val(txtOS69A.Text).ToString()).ApplyCharacterFormat(characterformat);

            //Covered by Sec.115BB 69B in Sch OS
            bookmarkNavigator.MoveToBookmark("SchOS2b4");
            bookmarkNavigator.InsertText(Conversion.Val(txtOS69B.Text).ToString()).ApplyCharacterFormat(characterformat);

            //Covered by Sec.115BB 69C in Sch OS
            bookmarkNavigator.MoveToBookmark("SchOS2b5");
            bookmarkNavigator.InsertText(Conversion.Val(txtOS69C.Text).ToString()).ApplyCharacterFormat(characterformat);

            //Covered by Sec.115BB 69D in Sch OS
            bookmarkNavigator.MoveToBookmark("SchOS2b6");
            bookmarkNavigator.InsertText(Conversion.Val(txtOS69D.Text).ToString()).ApplyCharacterFormat(characterformat);

            // Family Pension (Previous Year) in Sch OS
            bookmarkNavigator.MoveToBookmark("Sch2cAsYr");
            bookmarkNavigator.InsertText(Conversion.Val(txtOSPFAY.Text).ToString()).ApplyCharacterFormat(characterformat);

            // Income u/s 57 iia (family pension) in Sch OS
            bookmarkNavigator.MoveToBookmark("Sch2cIncBen");
            bookmarkNavigator.InsertText(Conversion.Val(txtOSPFIncome.Text).ToString()).ApplyCharacterFormat(characterformat);

            // Tax on above income in Sch OS
            bookmarkNavigator.MoveToBookmark("Sch2cTaxben");
            bookmarkNavigator.InsertText(Conversion.Val(txtOSPFTax.Text).ToString()).ApplyCharacterFormat(characterformat);

            //Total Sec 2(D) in Sch OS
            bookmarkNavigator.MoveToBookmark("Sch2DTot");
            bookmarkNavigator.InsertText(Conversion.Val(txtIncChrgAtSpecialRate.Text).ToString()).ApplyCharacterFormat(characterformat);

            //Schedule without Pass Income
            int row_index_OSSI;
            for (row_index_OSSI = 0; row_index_OSSI <= sprOSSI_Sheet1.NonEmptyRowCount - 1; row_index_OSSI += 1)
            {
                short temp_SSTable;
                temp_SSTable = (short)(row_index_OSSI + 2);
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[41];
                if (row_index_OSSI < sprOSSI_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow();
                }
                table[temp_SSTable, 0].AddParagraph().AppendText((row_index_OSSI + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[temp_SSTable, 1].AddParagraph().AppendText(sprOSSI_Sheet1.Cells[row_index_OSSI, 0].Text).ApplyCharacterFormat(characterformat);
                table[temp_SSTable, 2].AddParagraph().AppendText(sprOSSI_Sheet1.Cells[row_index_OSSI, 1].Text).ApplyCharacterFormat(characterformat);
                temp_SSTable = (short)(temp_SSTable + 1);
            }

            //Schedule - Pass Income
            int row_index_OSPT;
            for (row_index_OSPT = 0; row_index_OSPT <=sprOSPTISI_Sheet1.NonEmptyRowCount - 1; row_index_OSPT += 1)
            {
                short temp_SSTable;
                temp_SSTable = (short)(row_index_OSPT + 2);
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[42];
                if (row_index_OSPT < sprOSPTISI_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow();
                }
                table[temp_SSTable, 0].AddParagraph().AppendText((row_index_OSPT + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[temp_SSTable, 1].AddParagraph().AppendText(sprOSPTISI_Sheet1.Cells[row_index_OSPT, 0].Text).ApplyCharacterFormat(characterformat);
                table[temp_SSTable, 2].AddParagraph().AppendText(sprOSPTISI_Sheet1.Cells[row_index_OSPT, 1].Text).ApplyCharacterFormat(characterformat);
                temp_SSTable = (short)(temp_SSTable + 1);
            }

            //Total of Dividend, Interest and Other Income 
            bookmarkNavigator.MoveToBookmark("Sch2f");
            bookmarkNavigator.InsertText(txtOS_SI_PassIncome.Text).ApplyCharacterFormat(characterformat);

            //Deductions for winnings from horses in OS
            int row_index_OS2;
            for (row_index_OS2 = 0; row_index_OS2 <= sprOS2_Sheet1.NonEmptyRowCount - 1; row_index_OS2 += 1)
            {
                short temp_S2Table;
                temp_S2Table = (short)(row_index_OS2 + 3);
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[43];
                if (row_index_OS2 < sprOS2_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow();
                }
                table[temp_S2Table, 0].AddParagraph().AppendText((row_index_OS2 + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 1].AddParagraph().AppendText(sprOS2_Sheet1.Cells[row_index_OS2, 0].Text).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 2].AddParagraph().AppendText(sprOS2_Sheet1.Cells[row_index_OS2, 1].Text).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 3].AddParagraph().AppendText(sprOS2_Sheet1.Cells[row_index_OS2, 2].Text + " " + sprOS2_Sheet1.Cells[row_index_OS2, 3].Text).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 4].AddParagraph().AppendText(sprOS2_Sheet1.Cells[row_index_OS2, 4].Text).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 5].AddParagraph().AppendText(sprOS2_Sheet1.Cells[row_index_OS2, 5].Text).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 6].AddParagraph().AppendText(sprOS2_Sheet1.Cells[row_index_OS2, 6].Text).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 7].AddParagraph().AppendText(sprOS2_Sheet1.Cells[row_index_OS2, 7].Text).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 8].AddParagraph().AppendText(sprOS2_Sheet1.Cells[row_index_OS2, 8].Text).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 9].AddParagraph().AppendText(sprOS2_Sheet1.Cells[row_index_OS2, 9].Text).ApplyCharacterFormat(characterformat);
                temp_S2Table = (short)(temp_S2Table + 1);
            }

            //Expenditure incurred in relation to income from interest on securities / Dividend
            bookmarkNavigator.MoveToBookmark("SchOS3a");
            bookmarkNavigator.InsertText(txtExpensesSec57.Text).ApplyCharacterFormat(characterformat);

            // Umpaid Interest payable
            bookmarkNavigator.MoveToBookmark("SchOS3b");
            bookmarkNavigator.InsertText(txtUsrIntExp57.Text).ApplyCharacterFormat(characterformat);

            // Interest expended 
            bookmarkNavigator.MoveToBookmark("SchOS3c");
            bookmarkNavigator.InsertText(txtIntExp57.Text).ApplyCharacterFormat(characterformat);

            // Depreciation
            bookmarkNavigator.MoveToBookmark("SchOSDepreciation");
            bookmarkNavigator.InsertText(txtDepreciationSec57.Text).ApplyCharacterFormat(characterformat);
            
            // Total
            bookmarkNavigator.MoveToBookmark("SchOS3c");
            bookmarkNavigator.InsertText(txtTotalSec57.Text).ApplyCharacterFormat(characterformat);

            //Deduction u/s 57(iii) in respect of any income chargeable under the head
            //"Income from Other Sources" other than winnings from Lotteries
            bookmarkNavigator.MoveToBookmark("SchOS4");
            bookmarkNavigator.InsertText(txtOSDed58.Text).ApplyCharacterFormat(characterformat);

            //Deduction u/s 57(iii) in respect of any income chargeable under the head
            //"Income from Other Sources" - Winnings from Lotteries
            bookmarkNavigator.MoveToBookmark("SchOS5");
            bookmarkNavigator.InsertText(txtOSDed59.Text).ApplyCharacterFormat(characterformat);
            
            bookmarkNavigator.MoveToBookmark("SchOS5a"); 
            bookmarkNavigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(characterformat);

            //Income from Other Sources
            bookmarkNavigator.MoveToBookmark("SchOS6");
            bookmarkNavigator.InsertText(txtIncomeFrmOthSrc.Text).ApplyCharacterFormat(characterformat);

            //Income Chargeable to Tax at Normal Rates
            bookmarkNavigator.MoveToBookmark("SchOS7"); 
            bookmarkNavigator.InsertText(txtOtherIncomeOthSource.Text).ApplyCharacterFormat(characterformat);
                        
            //Race Horses
            
            //Sec 115BB – Total tax on income referred to in sub-sec (1) of sec 115BB 
            //Schedule-OS             
            //Receipt
            bookmarkNavigator.MoveToBookmark("SchOS8a");
            bookmarkNavigator.InsertText(txtReceiptRaceHorse.Text).ApplyCharacterFormat(characterformat);

            //Deduction u/s 57
            bookmarkNavigator.MoveToBookmark("SchOS8b");
            bookmarkNavigator.InsertText(txtDeductionSec57RaceHorse.Text).ApplyCharacterFormat(characterformat);

            //u/s 58
            bookmarkNavigator.MoveToBookmark("SchOS8c");
            bookmarkNavigator.InsertText(txtOSDed58RaceHor.Text).ApplyCharacterFormat(characterformat);

            //59
            bookmarkNavigator.MoveToBookmark("SchOS8d");
            bookmarkNavigator.InsertText(txtOSDed59RaceHor.Text).ApplyCharacterFormat(characterformat);

            //89A 
            bookmarkNavigator.MoveToBookmark("SchOS5a");
            bookmarkNavigator.InsertText(txtIncreliefus89AOS.Text).ApplyCharacterFormat(characterformat);

            //Balance
            bookmarkNavigator.MoveToBookmark("SchOS8e");
            bookmarkNavigator.InsertText(txtBalanceRaceHorseIncome.Text).ApplyCharacterFormat(characterformat);

            //Others
            bookmarkNavigator.MoveToBookmark("SchOS9");
            bookmarkNavigator.InsertText(txtOtherSourceIncome.Text).ApplyCharacterFormat(characterformat);

            //Schedule OS
            int row_index_OSE;
            for (row_index_OSE = 0; row_index_OSE <= sprOSAccruDtls_Sheet1.NonEmptyRowCount - 1; row_index_OSE += 1)
            {
                short temp_SETable;
                temp_SETable = (short)(row_index_OSE + 3);
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[45];
                table[temp_SETable, 4].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[row_index_OSE, 1].Text).ApplyCharacterFormat(characterformat);
                table[temp_SETable, 5].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[row_index_OSE, 2].Text).ApplyCharacterFormat(characterformat);
                table[temp_SETable, 6].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[row_index_OSE, 3].Text).ApplyCharacterFormat(characterformat);
                table[temp_SETable, 7].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[row_index_OSE, 4].Text).ApplyCharacterFormat(characterformat);
                table[temp_SETable, 8].AddParagraph().AppendText(sprOSAccruDtls_Sheet1.Cells[row_index_OSE, 5].Text).ApplyCharacterFormat(characterformat);
                temp_SETable = (short)(temp_SETable + 1);
            }
        }

        void WordCYLA_BFLA_CFL(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            
            int row_index_CYLA;
            for (row_index_CYLA = 0; row_index_CYLA <= sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1; row_index_CYLA += 1)
            {
                int temp_S2Table;
                temp_S2Table = row_index_CYLA + 3;
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[47];
                if (row_index_CYLA < sprOS2_Sheet1.NonEmptyRowCount - 1)
                {
                    table.AddRow();
                }
                table[temp_S2Table, 3].AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[row_index_CYLA, 1].Text).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 4].AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[row_index_CYLA, 2].Text).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 5].AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[row_index_CYLA, 3].Text).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 6].AddParagraph().AppendText(sprCurrYearSetoff_Sheet1.Cells[row_index_CYLA, 4].Text).ApplyCharacterFormat(characterformat);
                temp_S2Table = temp_S2Table + 1;
            }

            int row_index_BFLA;
            for (row_index_BFLA = 0; row_index_BFLA <= sprSetoffBfLosses_Sheet1.NonEmptyRowCount - 1; row_index_BFLA += 1)
            {
                int temp_S2Table;
                temp_S2Table = row_index_BFLA + 3;
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[48];
                table[temp_S2Table, 4].AddParagraph().AppendText(sprSetoffBfLosses_Sheet1.Cells[row_index_BFLA, 1].Text).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 5].AddParagraph().AppendText(sprSetoffBfLosses_Sheet1.Cells[row_index_BFLA, 2].Text).ApplyCharacterFormat(characterformat);
                table[temp_S2Table, 6].AddParagraph().AppendText(sprSetoffBfLosses_Sheet1.Cells[row_index_BFLA, 3].Text).ApplyCharacterFormat(characterformat);
                temp_S2Table = temp_S2Table + 1;
            }

            int row_index_BFCL;
            for (row_index_BFCL = 0; row_index_BFCL <= sprBfCfLosses_Sheet1.NonEmptyRowCount - 1; row_index_BFCL += 1)
            {
                int temp_S2Table;
                temp_S2Table = row_index_BFCL + 3;
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[49];
                if (row_index_BFCL < 8)
                {
                    table[temp_S2Table, 2].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[row_index_BFCL, 1].Text).ApplyCharacterFormat(characterformat);
                    table[temp_S2Table, 3].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[row_index_BFCL, 2].Text).ApplyCharacterFormat(characterformat);
                    table[temp_S2Table, 4].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[row_index_BFCL, 3].Text).ApplyCharacterFormat(characterformat);
                    table[temp_S2Table, 5].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[row_index_BFCL, 4].Text).ApplyCharacterFormat(characterformat);
                    table[temp_S2Table, 6].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[row_index_BFCL, 5].Text).ApplyCharacterFormat(characterformat);
                    temp_S2Table = temp_S2Table + 1;
                }
                else
                {
                    table[temp_S2Table, 1].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[row_index_BFCL, 1].Text).ApplyCharacterFormat(characterformat);
                    table[temp_S2Table, 2].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[row_index_BFCL, 2].Text).ApplyCharacterFormat(characterformat);
                    table[temp_S2Table, 3].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[row_index_BFCL, 3].Text).ApplyCharacterFormat(characterformat);
                    table[temp_S2Table, 4].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[row_index_BFCL, 4].Text).ApplyCharacterFormat(characterformat);
                    table[temp_S2Table, 5].AddParagraph().AppendText(sprBfCfLosses_Sheet1.Cells[row_index_BFCL, 5].Text).ApplyCharacterFormat(characterformat);
                    temp_S2Table = temp_S2Table + 1;
                }
            }
        }

        void Label1_Click(object sender, System.EventArgs e)
        {
        }

        void cboNewTaxRegime_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            if ((cboNewTaxRegime.Text == "Yes"))
            {
                cboOutNewTax.Text = "No";
            }
            else
            {
                cboOutNewTax.Text = "Yes";
            }
        }

        void cboReturnType_SelectedIndexChanged_1(object sender, System.EventArgs e)
        {
        }
        void sprVDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprVDA_Sheet1.RowCount = sprVDA_Sheet1.RowCount + 1;
        }

        void sprVDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int i;
            txtTotalVDA.Text = "";
            for (i = 0; i <= sprVDA_Sheet1.NonEmptyRowCount - 1; i++)
            {
                sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value);
                if (Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value) < 0)
                {
                    sprVDA_Sheet1.Cells[i, 5].Value = 0;
                }
                txtTotalVDA.Text = ((Conversion.Val(txtTotalVDA.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value))).ToString();
            }
        }
    }
}
