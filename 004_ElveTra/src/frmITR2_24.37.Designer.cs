using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_24 : Form
    {
        private void WordIT_TDS(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            int i;
            int k;
            int num = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
            i = 0;
            Syncfusion.DocIO.DLS.IWTable table25;
            int num2;
            while (i <= num)
            {
                k = i + 2;
                table25 = document.Sections[0].Tables[92];
                if (i < sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
                {
                    table25.AddRow(true, true);
                }
                table25[k, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table25[k, 1].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table25[k, 2].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table25[k, 3].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table25[k, 4].AddParagraph().AppendText(sprAdvanceTax_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                i++;
            }
            num2 = sprTDS16_Sheet1.NonEmptyRowCount - 1;
            i = 0;
            Syncfusion.DocIO.DLS.IWTable table26;
            int num3;
            while (i <= num2)
            {
                k = i + 3;
                table26 = document.Sections[0].Tables[95];
                if (i < sprTDS16_Sheet1.NonEmptyRowCount - 1)
                {
                    table26.AddRow(true, true);
                }
                table26[k, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table26[k, 1].AddParagraph().AppendText(sprTDS16_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table26[k, 2].AddParagraph().AppendText(sprTDS16_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table26[k, 3].AddParagraph().AppendText(sprTDS16_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table26[k, 4].AddParagraph().AppendText(sprTDS16_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                i++;
            }
            num3 = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            i = 0;
            Syncfusion.DocIO.DLS.IWTable table27;
            int num4;
            while (i <= num3)
            {
                k = i + 5;
                table27 = document.Sections[1].Tables[0];
                if (i < sprTDS16A_Sheet1.NonEmptyRowCount - 1)
                {
                    table27.AddRow(true, true);
                }
                table27[k, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table27[k, 1].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table27[k, 2].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table27[k, 3].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table27[k, 4].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table27[k, 5].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table27[k, 6].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table27[k, 7].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table27[k, 8].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                table27[k, 9].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                table27[k, 10].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                table27[k, 11].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                table27[k, 12].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                table27[k, 13].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                table27[k, 14].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                table27[k, 15].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                table27[k, 16].AddParagraph().AppendText(sprTDS16A_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
                i++;
            }
            num4 = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
            i = 0;
            Syncfusion.DocIO.DLS.IWTable table28;
            int num5;
            while (i <= num4)
            {
                k = i + 5;
                table28 = document.Sections[1].Tables[2];
                if (i < sprTDS26QB_Sheet1.NonEmptyRowCount - 1)
                {
                    table28.AddRow(true, true);
                }
                table28[k, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table28[k, 1].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table28[k, 2].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table28[k, 3].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table28[k, 4].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table28[k, 5].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table28[k, 6].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table28[k, 7].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table28[k, 8].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                table28[k, 9].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                table28[k, 10].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                table28[k, 11].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                table28[k, 12].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 11].Text).ApplyCharacterFormat(characterformat);
                table28[k, 13].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 12].Text).ApplyCharacterFormat(characterformat);
                table28[k, 14].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 13].Text).ApplyCharacterFormat(characterformat);
                table28[k, 15].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 14].Text).ApplyCharacterFormat(characterformat);
                table28[k, 16].AddParagraph().AppendText(sprTDS26QB_Sheet1.Cells[i, 15].Text).ApplyCharacterFormat(characterformat);
                i++;
            }
            num5 = sprTCS_Sheet1.NonEmptyRowCount - 1;
            i = 0;
            while (i <= num5)
            {
                k = i + 5;
                Syncfusion.DocIO.DLS.IWTable table29 = document.Sections[1].Tables[4];
                if (i < sprTCS_Sheet1.NonEmptyRowCount - 1)
                {
                    table29.AddRow(true, true);
                }
                table29[k, 0].AddParagraph().AppendText((i + 1).ToString()).ApplyCharacterFormat(characterformat);
                table29[k, 1].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table29[k, 2].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table29[k, 3].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table29[k, 4].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table29[k, 5].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table29[k, 6].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table29[k, 7].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
                table29[k, 8].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 7].Text).ApplyCharacterFormat(characterformat);
                table29[k, 9].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 8].Text).ApplyCharacterFormat(characterformat);
                table29[k, 10].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 9].Text).ApplyCharacterFormat(characterformat);
                table29[k, 11].AddParagraph().AppendText(sprTCS_Sheet1.Cells[i, 10].Text).ApplyCharacterFormat(characterformat);
                i++;
            }
        }
    }
}
