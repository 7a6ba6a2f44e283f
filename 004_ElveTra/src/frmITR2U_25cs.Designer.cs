namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        private void Word80G_GGA(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            short i;
            short endIndex;
            
            // Schedule 80GA
            endIndex = (short)(spr80GA_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= endIndex)
            {
                short rowIndex = (short)(i + 3);
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[52];
                if (i < (spr80GA_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // Adding table Data

                table[rowIndex, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[rowIndex, 1].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 0].Text + "  " + spr80GA_Sheet1.Cells[i, 1].Text + "  " + spr80GA_Sheet1.Cells[i, 2].Text + "  " + spr80GA_Sheet1.Cells[i, 3].Text + "  " + spr80GA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 2].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat); 
                table[rowIndex, 3].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 4].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 5].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                
                table[rowIndex, 6].AddParagraph().AppendText(spr80GA_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                i = (short)(i + 1);
            }
            bookmarkNavigator.MoveToBookmark("Sch80GACash");
            bookmarkNavigator.InsertText(txtCashDonationA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GAOth");
            bookmarkNavigator.InsertText(txtOthDonationA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GADonTot");
            bookmarkNavigator.InsertText(txtAmtDonationA.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GAelgTot");
            bookmarkNavigator.InsertText(txtELgAmtDonationA.Text).ApplyCharacterFormat(characterformat);

            // Schedule 80GB
            endIndex = (short)(spr80GB_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= endIndex)
            {
                // Start Row for Data Entry
                short rowIndex = (short)(i + 3);
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[54];
                if (i < (spr80GB_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // Adding table Data
                
                table[rowIndex, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat); 
                table[rowIndex, 1].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 0].Text + "  " + spr80GB_Sheet1.Cells[i, 1].Text + "  " + spr80GB_Sheet1.Cells[i, 2].Text + "  " + spr80GB_Sheet1.Cells[i, 3].Text + "  " + spr80GB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 2].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                
                table[rowIndex, 3].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 4].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 5].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 6].AddParagraph().AppendText(spr80GB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                
                i = (short)(i + 1);
            }
            bookmarkNavigator.MoveToBookmark("Sch80GBCash");
            bookmarkNavigator.InsertText(txtCashDonationB.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GBOth");
            bookmarkNavigator.InsertText(txtOthDonationB.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GBDonTot");
            bookmarkNavigator.InsertText(txtAmtDonationB.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GBelgTot");
            bookmarkNavigator.InsertText(txtELgAmtDonationB.Text).ApplyCharacterFormat(characterformat);

            // Schedule 80GC
            endIndex = (short)(spr80GC_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= endIndex)
            {
                short rowIndex = (short)(i + 3);
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[56];
                if (i < (spr80GC_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // Adding table Data

                table[rowIndex, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[rowIndex, 1].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 0].Text + "  " + spr80GC_Sheet1.Cells[i, 1].Text + "  " + spr80GC_Sheet1.Cells[i, 2].Text + "  " + spr80GC_Sheet1.Cells[i, 3].Text + "  " + spr80GC_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 2].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                
                table[rowIndex, 3].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 4].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 5].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 6].AddParagraph().AppendText(spr80GC_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                
                i = (short)(i + 1);
            }
            bookmarkNavigator.MoveToBookmark("Sch80GCCash");
            bookmarkNavigator.InsertText(txtCashDonationC.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GCOth");
            bookmarkNavigator.InsertText(txtOthDonationC.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GCDonTot");
            bookmarkNavigator.InsertText(txtAmtDonationC.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GCelgTot");
            bookmarkNavigator.InsertText(txtELgAmtDonationC.Text).ApplyCharacterFormat(characterformat);

            // Schedule 80GD
            endIndex = (short)(spr80GD_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= endIndex)
            {
                // Start Row for Data Entry
                short rowIndex = (short)(i + 3);
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[58];
                if (i < (spr80GD_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // Adding table Data
               
                table[rowIndex, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[rowIndex, 1].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 0].Text + "  " + spr80GD_Sheet1.Cells[i, 1].Text + "  " + spr80GD_Sheet1.Cells[i, 2].Text + "  " + spr80GD_Sheet1.Cells[i, 3].Text + "  " + spr80GD_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 2].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat); 
                table[rowIndex, 3].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 4].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 5].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat); 
                
                table[rowIndex, 6].AddParagraph().AppendText(spr80GD_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                
                i = (short)(i + 1);
            }
            bookmarkNavigator.MoveToBookmark("Sch80GDCash");
            bookmarkNavigator.InsertText(txtCashDonationd.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GDOth");
            bookmarkNavigator.InsertText(txtOthDonationD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GDDonTot");
            bookmarkNavigator.InsertText(txtAmtDonationD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GDelgTot");
            bookmarkNavigator.InsertText(txtELgAmtDonationD.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GCash");
            bookmarkNavigator.InsertText(txtTotalCashDonat80G.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GOth");
            bookmarkNavigator.InsertText(txtTotalOthDonat80G.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GTotDontn");
            bookmarkNavigator.InsertText(txtTotalDonations.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GelgTot");
            bookmarkNavigator.InsertText(txtTotalElgDonation.Text).ApplyCharacterFormat(characterformat);

            // 80GGA
            endIndex = (short)(spr80GGA_Sheet1.NonEmptyRowCount - 1);
            i = 0;
            while (i <= endIndex)
            {
                var rowIndex = (short)(i + 3);
                Syncfusion.DocIO.DLS.IWTable table = document.Sections[0].Tables[61];
                if (i < (spr80GGA_Sheet1.NonEmptyRowCount - 1))
                {
                    table.AddRow(true, true);
                }
                // Adding table Data
                
                table[rowIndex, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table[rowIndex, 1].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 2].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 1].Text + "  " + spr80GGA_Sheet1.Cells[i, 2].Text + "  " + spr80GGA_Sheet1.Cells[i, 3].Text + "  " + spr80GGA_Sheet1.Cells[i, 4].Text + "  " + spr80GGA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 3].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                
                table[rowIndex, 4].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 5].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                table[rowIndex, 6].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                
                table[rowIndex, 7].AddParagraph().AppendText(spr80GGA_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                i = (short)(i + 1);
            }
            bookmarkNavigator.MoveToBookmark("Sch80GGADIC");
            bookmarkNavigator.InsertText(txt80GGACash.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGADIOM");
            bookmarkNavigator.InsertText(txt80GGAOthMode.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGATotDontn");
            bookmarkNavigator.InsertText(txt80GGADonation.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80GGATotal2");
            bookmarkNavigator.InsertText(txt80GGAEligibleDon.Text).ApplyCharacterFormat(characterformat);
        }
    }
}
