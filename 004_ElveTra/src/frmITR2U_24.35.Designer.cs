using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Windows.Forms;
using Syncfusion.DocIO.DLS;
namespace ElveTra
{
    public partial class frmITR2U_24 : Form
    {
        private void WordFA(ref BookmarksNavigator bookmarkNavigator, ref WCharacterFormat characterformat, ref WordDocument document)
        {
            int i;
            var loopTo = sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
            {
                int r = i + 4;      // Row number starts from 5
                var dtTable = document.Sections[1].Tables[6];
                if (i < sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1)
                    dtTable.AddRow(true, true);
                ((WTextBody)dtTable[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);       // SN
                ((WTextBody)dtTable[r, 1]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[i, 0].Text + "  " + sprSchITR2FAA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat); // Nature Of Income
                ((WTextBody)dtTable[r, 2]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat); // Country Name
                ((WTextBody)dtTable[r, 3]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat); // Country Cod
                ((WTextBody)dtTable[r, 4]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat); // Tin Available
                ((WTextBody)dtTable[r, 5]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat); // Taxpayer Number
                ((WTextBody)dtTable[r, 6]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat); // TIN/Equ Num
                ((WTextBody)dtTable[r, 7]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat); // Address of Income Source
                ((WTextBody)dtTable[r, 8]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat); // Acquistion Date
                ((WTextBody)dtTable[r, 9]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat); // Comp Acquistion Cost
                ((WTextBody)dtTable[r, 10]).AddParagraph().AppendText(sprSchITR2FAA_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
            }

            int Srow;
            Srow = sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1;
            var loopTo1 = Srow;
            for (i = 0; i <= loopTo1; i++)
            {
                int r = i + 4;      // Row number starts from 5
                var dtTable = document.Sections[1].Tables[7];
                if (i + 1 < sprSchITR2FA2_Sheet1.NonEmptyRowCount)
                    dtTable.AddRow(true, true);
                ((WTextBody)dtTable[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);       // SN
                ((WTextBody)dtTable[r, 1]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[i, 0].Text + "  " + sprSchITR2FA2_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat); // Nature Of Income
                ((WTextBody)dtTable[r, 2]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat); // Income Types
                ((WTextBody)dtTable[r, 3]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat); // Dor/Office Name
                ((WTextBody)dtTable[r, 4]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat); // Dor/Office Nameggstin
                ((WTextBody)dtTable[r, 5]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat); // Business EntityState
                ((WTextBody)dtTable[r, 6]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat); // Business Entity Pincode
                ((WTextBody)dtTable[r, 7]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat); // Credit To Taxpayerdetail
                ((WTextBody)dtTable[r, 8]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat); // Other Heads Taxability
                ((WTextBody)dtTable[r, 9]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat); // Rate IncomeNot Offered
                ((WTextBody)dtTable[r, 10]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat); // Tax Paid
                ((WTextBody)dtTable[r, 11]).AddParagraph().AppendText(sprSchITR2FA2_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat); // Amount Income Offered
            }

            Srow = sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1;
            var loopTo2 = Srow;
            for (i = 0; i <= loopTo2; i++)
            {
                int r = i + 3;
                var dtTable = document.Sections[1].Tables[8];
                if (i + 1 < sprSchITR2FA3_Sheet1.NonEmptyRowCount)
                    dtTable.AddRow(true, true);
                ((WTextBody)dtTable[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);       // SN
                ((WTextBody)dtTable[r, 1]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[i, 0].Text + "  " + sprSchITR2FA3_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat); // Nature Of Income
                ((WTextBody)dtTable[r, 2]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat); // Income Types
                ((WTextBody)dtTable[r, 3]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat); // Place Occurance of Source
                ((WTextBody)dtTable[r, 4]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat); // Dor/Office Name
                ((WTextBody)dtTable[r, 5]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat); // Business Entity State
                ((WTextBody)dtTable[r, 6]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat); // Business Entity Pincode
                ((WTextBody)dtTable[r, 7]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat); // Credit Taxpayerdetail
                ((WTextBody)dtTable[r, 8]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat); // Other Heads Taxability
                ((WTextBody)dtTable[r, 9]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat); // Specify Tax Rate
                ((WTextBody)dtTable[r, 10]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat); // Tax Paid
                ((WTextBody)dtTable[r, 11]).AddParagraph().AppendText(sprSchITR2FA3_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat); // Amount Income Offered
            }

            Srow = sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1;
            var loopTo3 = Srow;
            for (i = 0; i <= loopTo3; i++)
            {
                int r = i + 3;
                var dtTable = document.Sections[1].Tables[9];
                if (i + 1 < sprSchITR2FA4_Sheet1.NonEmptyRowCount)
                    dtTable.AddRow(true, true);
                ((WTextBody)dtTable[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);       // SN
                ((WTextBody)dtTable[r, 1]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[i, 0].Text + "  " + sprSchITR2FA4_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat); // Nature Of Income
                ((WTextBody)dtTable[r, 2]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat); // Income Types
                ((WTextBody)dtTable[r, 3]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat); // Dor/Office Name
                ((WTextBody)dtTable[r, 4]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat); // Dor/Office Gstin
                ((WTextBody)dtTable[r, 5]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat); // Business Entity State
                ((WTextBody)dtTable[r, 6]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat); // Business Entity Pincode
                ((WTextBody)dtTable[r, 7]).AddParagraph().AppendText(sprSchITR2FA4_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat); // Credit Taxpayerdetail
            }

            Srow = sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1;
            var loopTo4 = Srow;
            for (i = 0; i <= loopTo4; i++)
            {
                int r = i + 4;      // Row number starts from 5
                var dtTable = document.Sections[1].Tables[10];
                if (i + 1 < sprITR2SchFAB_Sheet1.NonEmptyRowCount)
                    dtTable.AddRow(true, true);
                ((WTextBody)dtTable[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);       // SN
                ((WTextBody)dtTable[r, 1]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[i, 0].Text + "  " + sprITR2SchFAB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat); // Nature Of Income
                ((WTextBody)dtTable[r, 2]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat); // Country Name Code
                ((WTextBody)dtTable[r, 3]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[i, 3].Text + "  " + sprITR2SchFAB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat); // Advanced Tax Avail Acc ENR COd
                ((WTextBody)dtTable[r, 4]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat); // DTAA Section
                ((WTextBody)dtTable[r, 5]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat); // Tax Paid Oborne Regar
                ((WTextBody)dtTable[r, 6]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat); // IND TAX Agrements
                ((WTextBody)dtTable[r, 7]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat); // Income Residers
                ((WTextBody)dtTable[r, 8]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat); // Ind Tax Base On India Taxprovision
                ((WTextBody)dtTable[r, 9]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat); // Taxable Income Based In India Tax Provision
                ((WTextBody)dtTable[r, 10]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat); // Tax Paid on Income
                ((WTextBody)dtTable[r, 11]).AddParagraph().AppendText(sprITR2SchFAB_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat); // Gross Amount Paid Credited
            }

            int Row;
            Row = sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1;
            var loopTo5 = Row;
            for (i = 0; i <= loopTo5; i++)
            {
                int r = i + 4;      // Row number starts from 5
                var dtTable = document.Sections[1].Tables[11];
                if (i + 1 < sprITR2SchFAC_Sheet1.NonEmptyRowCount)
                    dtTable.AddRow(true, true);
                ((WTextBody)dtTable[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);       // SN
                ((WTextBody)dtTable[r, 1]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[i, 0].Text + "  " + sprITR2SchFAC_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat); // Nature Of Income
                ((WTextBody)dtTable[r, 2]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat); // Country Name Code
                ((WTextBody)dtTable[r, 3]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat); // Availed Any Tax Relief
                ((WTextBody)dtTable[r, 4]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat); // Relief Under Double Section
                ((WTextBody)dtTable[r, 5]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat); // Relief Country Section
                ((WTextBody)dtTable[r, 6]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat); // Relief Under Section
                ((WTextBody)dtTable[r, 7]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat); // Income Incouded Sales
                ((WTextBody)dtTable[r, 8]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat); // Tax Relief Available
                ((WTextBody)dtTable[r, 9]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat); // Brief Description Income
                ((WTextBody)dtTable[r, 10]).AddParagraph().AppendText(sprITR2SchFAC_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat); // Remarks
            }

            int Rows;
            Rows = sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1;
            var loopTo6 = Rows;
            for (i = 0; i <= loopTo6; i++)
            {
                int r = i + 4;      // Row number starts from 5
                var dtTable = document.Sections[1].Tables[12];
                if (i + 1 < sprITR2SchFAD_Sheet1.NonEmptyRowCount)
                    dtTable.AddRow(true, true);
                ((WTextBody)dtTable[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);       // SN
                ((WTextBody)dtTable[r, 1]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[i, 0].Text + "  " + sprITR2SchFAD_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat); // Nature Of Income
                ((WTextBody)dtTable[r, 2]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat); // Place Occurance Of Loss
                ((WTextBody)dtTable[r, 3]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat); // Country Name
                ((WTextBody)dtTable[r, 4]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat); // Country Code
                ((WTextBody)dtTable[r, 5]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat); // Brief Description
                ((WTextBody)dtTable[r, 6]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat); // Loss
                ((WTextBody)dtTable[r, 7]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat); // Loss Deductions
                ((WTextBody)dtTable[r, 8]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat); // Reason If
                ((WTextBody)dtTable[r, 9]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat); // If Other
                ((WTextBody)dtTable[r, 10]).AddParagraph().AppendText(sprITR2SchFAD_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat); // Remarks
            }

            int Sheet;
            Sheet = sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1;
            var loopTo7 = Sheet;
            for (i = 0; i <= loopTo7; i++)
            {
                int r = i + 4;      // Row number starts from 5
                var dtTable = document.Sections[1].Tables[13];
                if (i + 1 < sprITR2SchFAE_Sheet1.NonEmptyRowCount)
                    dtTable.AddRow(true, true);
                ((WTextBody)dtTable[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);       // SN
                ((WTextBody)dtTable[r, 1]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat); // Account Number
                ((WTextBody)dtTable[r, 2]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat); // Tin Number Equivalent
                ((WTextBody)dtTable[r, 3]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat); // Taxpayer Name
                ((WTextBody)dtTable[r, 4]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat); // BusinessEntity State
                ((WTextBody)dtTable[r, 5]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat); // BusinessEntity Pincode
                ((WTextBody)dtTable[r, 6]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat); // BusinessEntity CRS Code
                ((WTextBody)dtTable[r, 7]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat); // Account Holding Account Number
                ((WTextBody)dtTable[r, 8]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat); // Account Holding Account TIN
                ((WTextBody)dtTable[r, 9]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat); // Taxpayer Remarks
                ((WTextBody)dtTable[r, 10]).AddParagraph().AppendText(sprITR2SchFAE_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat); // Taxpayer Pincode
            }

            int Sheet2;
            Sheet2 = sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1;
            var loopTo8 = Sheet2;
            for (i = 0; i <= loopTo8; i++)
            {
                int r = i + 4;      // Row number starts from 5
                var dtTable = document.Sections[1].Tables[14];
                if (i + 1 < sprITR2SchFAF_Sheet1.NonEmptyRowCount)
                    dtTable.AddRow(true, true);
                ((WTextBody)dtTable[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);       // SN
                ((WTextBody)dtTable[r, 1]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[i, 0].Text + "  " + sprITR2SchFAF_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat); // Type of Asset
                ((WTextBody)dtTable[r, 2]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[i, 2].Text + "  " + sprITR2SchFAF_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat); // Nature Of Ownship
                ((WTextBody)dtTable[r, 3]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[i, 4].Text + "  " + sprITR2SchFAF_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat); // Name Country Name Code
                ((WTextBody)dtTable[r, 4]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[i, 6].Text + "  " + sprITR2SchFAF_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat); // Address Of Asset
                ((WTextBody)dtTable[r, 5]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[i, 8].Text + "  " + sprITR2SchFAF_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat); // Acquired funtioDt Transfer Num Avail
                ((WTextBody)dtTable[r, 6]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat); // Method Of Valuation
                ((WTextBody)dtTable[r, 7]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat); // Acquistion Cost
                ((WTextBody)dtTable[r, 8]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat); // Expense Incurred
                ((WTextBody)dtTable[r, 9]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat); // Income Real From Asset Other Source
                ((WTextBody)dtTable[r, 10]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat); // Amount Credit
                ((WTextBody)dtTable[r, 11]).AddParagraph().AppendText(sprITR2SchFAF_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat); // Income Asset Tax Return
            }

            int row2;
            row2 = sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1;
            var loopTo9 = row2;
            for (i = 0; i <= loopTo9; i++)
            {
                int r = i + 4;      // Row number starts from 5
                var dtTable = document.Sections[1].Tables[15];
                if (i + 1 < sprITR2SchFAG_Sheet1.NonEmptyRowCount)
                    dtTable.AddRow(true, true);
                ((WTextBody)dtTable[r, 0]).AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);       // SN
                ((WTextBody)dtTable[r, 1]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[i, 0].Text + "  " + sprITR2SchFAG_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat); // Nature Transfer
                ((WTextBody)dtTable[r, 2]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[i, 2].Text + "  " + sprITR2SchFAG_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat); // Nature Ownership Country Name Code
                ((WTextBody)dtTable[r, 3]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat); // Pan Financial Account
                ((WTextBody)dtTable[r, 4]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat); // Name Of Company
                ((WTextBody)dtTable[r, 5]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat); // Address Of Country Account Located
                ((WTextBody)dtTable[r, 6]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat); // Account Opened Or Closed Date
                ((WTextBody)dtTable[r, 7]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat); // Account Transfer Back
                ((WTextBody)dtTable[r, 8]).AddParagraph().AppendText(sprITR2SchFAG_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat); // Controlling Interest Other Person Income
            }
        }    
    }
}
