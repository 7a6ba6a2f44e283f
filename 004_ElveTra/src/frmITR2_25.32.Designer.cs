using System;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Drawing;

namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {
        private void sprCG115AD_ComboSelChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[e.Row, 0].Value, "AE", false))
            {
                sprCG115AD_Sheet1.Cells[e.Row, 2].Text = "INNOTREQUIRD";
                sprCG115AD_Sheet1.Cells[e.Row, 3].Text = "CONSOLIDATED";
            }
        }

        private void sprImmovableAsset_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprImmovableAsset);
        }

        private void sprImmovableAsset_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprImmovableAsset);
        }

        private void sprImmovableAsset_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprImmovableAsset_Sheet1.RowCount += 1;
            }
        }

        private void sprImmovableAsset_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprImmovableAsset;
        }

        private void FillITRDetails(string strMode)
        {
            if (string.Compare(strMode, "Saved", false) == 0)
            {
                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-2' and Description='Sal_89A'";
                dtSal_89A = Connect.GetTable(TPITRMod1.strsql);
                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-2' and Description='LTCG_ImproveIndex'";
                dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
            }
            else
            {
                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-2'";
                dtSal_89A = Connect.GetTable(TPITRMod1.strsql);
                dtLTCG_Improve = dtSal_89A.Copy();
                dtESOP = dtSal_89A.Copy();
            }
        }

        private void ITRDetailsLoad()
        {
            sprITRDetails_Sheet1.RowCount = default;
            sprITRDetails_Sheet1.RowCount = 2;
            txtITRDetails.Text = Conversions.ToString(0);
            switch (ITRDetailsTag ?? "")
            {
                case "Sal_89A":
                    {
                        for (var i = default(short); i <= (short)(dtSal_89A.Rows.Count - 1); i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtSal_89A.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtSal_89A.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtSal_89A.Rows[i]["col3"].ToString();
                        }

                        break;
                    }

                case "LTCG_ImproveIndex":
                    {
                        sprITRDetails_Sheet1.RowCount = 4;
                        for (var i = default(short); i <= (short)(dtLTCG_Improve.Rows.Count - 1); i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtLTCG_Improve.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtLTCG_Improve.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtLTCG_Improve.Rows[i]["col3"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 3].Text = dtLTCG_Improve.Rows[i]["col4"].ToString();
                        }

                        break;
                    }

                case "ESOP":
                    {
                        for (var i = default(short); i <= (short)(dtESOP.Rows.Count - 1); i++)
                        {
                            if (i >= sprITRDetails_Sheet1.RowCount - 1)
                                sprITRDetails_Sheet1.RowCount += 1;
                            sprITRDetails_Sheet1.Cells[i, 0].Text = dtESOP.Rows[i]["col1"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 1].Text = dtESOP.Rows[i]["col2"].ToString();
                            sprITRDetails_Sheet1.Cells[i, 2].Text = dtESOP.Rows[i]["col3"].ToString();
                        }

                        break;
                    }
            }

            sprITRDetails_Change(null, null);
        }

        private void ITRDetailsSheet()
        {
            var T = new TextCellType();
            var N = new NumberCellType();
            var M = new MaskCellType();
            M.Mask = "####-##";
            N.MaximumValue = Conversions.ToDouble("999999999999");
            N.MinimumValue = Conversions.ToDouble("-999999999999");
            N.DecimalPlaces = default;
            sprITRDetails_Sheet1.Columns.Count = 3;
            switch (ITRDetailsTag ?? "")
            {
                case "Sal_89A":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Retirement benefit in notified country u/s 89A";
                        sprITRDetails_Sheet1.Columns[0].Label = "Employer No.";
                        sprITRDetails_Sheet1.Columns[0].CellType = N;
                        sprITRDetails_Sheet1.Columns[1].Label = "Country";
                        var CT89ACountryCellType = new ComboBoxCellType();
                        CT89ACountryCellType.Items = clsITRItems.arr89ACountryList;
                        sprITRDetails_Sheet1.Columns[1].CellType = CT89ACountryCellType;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = N;
                        break;
                    }

                case "ESOP":
                    {
                        sprITRDetails_Sheet1.Columns.Count = 3;
                        grbITRDetails.Text = "Tax Attributed Details";
                        sprITRDetails_Sheet1.Columns[0].Label = "Employee Sr.No";
                        sprITRDetails_Sheet1.Columns[0].CellType = N;
                        sprITRDetails_Sheet1.Columns[1].Label = "Date";
                        var DateCellType = new MaskCellType();
                        DateCellType.Mask = "##/##/####";
                        sprITRDetails_Sheet1.Columns[1].CellType = DateCellType;
                        sprITRDetails_Sheet1.Columns[2].Label = "Amount";
                        sprITRDetails_Sheet1.Columns[2].CellType = N;
                        break;
                    }

                case "LTCG_ImproveIndex":
                    {
                        grbITRDetails.Text = "LTCG Improvement Details";
                        sprITRDetails_Sheet1.Columns.Count = 4;
                        sprITRDetails_Sheet1.Columns[0].Label = "Property No.";
                        sprITRDetails_Sheet1.Columns[1].Label = "(a)Improvement Cost";
                        sprITRDetails_Sheet1.Columns[1].CellType = N;
                        sprITRDetails_Sheet1.Columns[2].Label = "(b)Improvement F.Y.";
                        sprITRDetails_Sheet1.Columns[2].CellType = M;
                        sprITRDetails_Sheet1.Columns[3].Label = "(c)Cost Of Improvement Index";
                        sprITRDetails_Sheet1.Columns[3].CellType = N;
                        sprITRDetails_Sheet1.Columns[3].Width = 100f;
                        break;
                    }
            }

            grbITRDetails.Size = new Size(540, 196);
            grbITRDetails.Location = new Point(391, 221);
            ITRDetailsLoad();
        }

        private void WordPrintBySyncfusion()
        {
            if (string.Compare(txtPAN.Text, "", false) == 0)
            {
                _ = Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                return;
            }

            Cursor = Cursors.WaitCursor;
            string filename = Application.StartupPath + @"\Report\ITR2-25";
            var document = new Syncfusion.DocIO.DLS.WordDocument(filename, Syncfusion.DocIO.FormatType.Docx);
            var bookmarkNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(document);
            var CharacterFormat1 = new Syncfusion.DocIO.DLS.WCharacterFormat(document);
            var CharacterFormatName = new Syncfusion.DocIO.DLS.WCharacterFormat(document);
            CharacterFormat1.Bold = true;
            CharacterFormat1.FontSize = 9f;
            CharacterFormat1.FontName = "Times New Roman";
            CharacterFormatName.Bold = false;
            CharacterFormatName.FontSize = 9f;
            CharacterFormatName.FontName = "Times New Roman";
            WordGeneralInfo(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            WordSalary_HP(ref bookmarkNavigator, ref CharacterFormat1, ref document, ref CharacterFormatName);
            WordCG(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            WordOS(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            WordCYLA_BFLA_CFL(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            WordVIA(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            Word80G_GGA(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            WordAMT_SI_SPI_PTI(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            WordFSI_TR(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            Word5A_AL(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            WordBTI_BTII(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            WordIT_TDS(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            WordFA(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            Word112A_115AD(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            WordHRA_80E(ref bookmarkNavigator, ref CharacterFormat1, ref document);
            if (chkprintdate.Checked)
            {
                bookmarkNavigator.MoveToBookmark("FooterPrintdate");
                bookmarkNavigator.InsertText("Printed by GalreRen-" + DateTime.Now.ToString()).ApplyCharacterFormat(CharacterFormat1);
            }

            document.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + @"ITR2 AY " + TPITRMod1.strAY + ".docx");
            if (chkPDF.Checked == true)
            {
                TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + @"ITR2 AY " + TPITRMod1.strAY);
            }
            else
            {
                _ = Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + @"ITR2 AY " + TPITRMod1.strAY + ".docx");
            }

            Cursor = Cursors.Default;
        }

        private void WordVIA(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            bookmarkNavigator.MoveToBookmark("SchVIAa");
            bookmarkNavigator.InsertText(txt80CAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAb");
            bookmarkNavigator.InsertText(txt80CCCAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAc1");
            bookmarkNavigator.InsertText(txt80CCD1EmployeeAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAd");
            bookmarkNavigator.InsertText(txt80CCD1BAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAe");
            bookmarkNavigator.InsertText(txt80CCD2EmployerAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAg");
            bookmarkNavigator.InsertText(txt80DAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAh");
            bookmarkNavigator.InsertText(txt80DDAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAi");
            bookmarkNavigator.InsertText(txt80DDBAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAj");
            bookmarkNavigator.InsertText(txt80EAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAk");
            bookmarkNavigator.InsertText(txt80EEAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAl");
            bookmarkNavigator.InsertText(txt80GAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAm");
            bookmarkNavigator.InsertText(txt80GGAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAn");
            bookmarkNavigator.InsertText(txt80GGAAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAo");
            bookmarkNavigator.InsertText(txt80GGCAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAp");
            bookmarkNavigator.InsertText(txt80QQBAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAq");
            bookmarkNavigator.InsertText(txt80RRBAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAr");
            bookmarkNavigator.InsertText(txt80TTAAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAs");
            bookmarkNavigator.InsertText(txt80TTBAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAt");
            bookmarkNavigator.InsertText(txt80UAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchVIAu");
            bookmarkNavigator.InsertText(txtTotalDeductionAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80EEA");
            bookmarkNavigator.InsertText(txt80EEAAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("Sch80EEB");
            bookmarkNavigator.InsertText(txt80EEBAllowable.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("EI1");
            bookmarkNavigator.InsertText(txtInterestExmptIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("EI31");
            bookmarkNavigator.InsertText(txtNetAgriIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("EI32");
            bookmarkNavigator.InsertText(txtExpenditureIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("EI33");
            bookmarkNavigator.InsertText(txtUnabsorbedAgriIncome.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("EI34");
            bookmarkNavigator.InsertText(txtGrossAgri.Text).ApplyCharacterFormat(characterformat);
            short i, j;
            var loopTo = (short)(sprEIagri_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo; i++)
            {
                j = (short)(i + 1);
                var tables = document.Sections[0].Tables;
                Syncfusion.DocIO.DLS.IWTable table = tables[69];
                if (i < sprEIagri_Sheet1.NonEmptyRowCount - 1)
                    _ = table.AddRow(true, true);
                table[j, 0].AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(sprEIagri_Sheet1.Cells[i, 0].Text + " " + sprEIagri_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(sprEIagri_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(sprEIagri_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(sprEIagri_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
            }

            var loopTo1 = (short)(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo1; i++)
            {
                j = (short)(i + 1);
                var tables = document.Sections[0].Tables;
                Syncfusion.DocIO.DLS.IWTable table = tables[71];
                if (i < sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)
                    _ = table.AddRow(true, true);
                table[j, 0].AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(sprOtherExemptDetails_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(sprOtherExemptDetails_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(sprOtherExemptDetails_Sheet1.Cells[i, 2].Text).ApplyCharacterFormat(characterformat);
            }

            var loopTo2 = (short)(sprEmtDTAA_Sheet1.NonEmptyRowCount - 1);
            for (i = 0; i <= loopTo2; i++)
            {
                j = (short)(i + 1);
                var tables = document.Sections[0].Tables;
                Syncfusion.DocIO.DLS.IWTable table = tables[73];
                if (i < sprEmtDTAA_Sheet1.NonEmptyRowCount - 1)
                    _ = table.AddRow(true, true);
                table[j, 0].AddParagraph().AppendText(Conversions.ToString(i + 1)).ApplyCharacterFormat(characterformat);
                table[j, 1].AddParagraph().AppendText(sprEmtDTAA_Sheet1.Cells[i, 0].Text).ApplyCharacterFormat(characterformat);
                table[j, 2].AddParagraph().AppendText(sprEmtDTAA_Sheet1.Cells[i, 1].Text).ApplyCharacterFormat(characterformat);
                table[j, 3].AddParagraph().AppendText(sprEmtDTAA_Sheet1.Cells[i, 2].Text + " " + sprEmtDTAA_Sheet1.Cells[i, 3].Text).ApplyCharacterFormat(characterformat);
                table[j, 4].AddParagraph().AppendText(sprEmtDTAA_Sheet1.Cells[i, 4].Text).ApplyCharacterFormat(characterformat);
                table[j, 5].AddParagraph().AppendText(sprEmtDTAA_Sheet1.Cells[i, 5].Text).ApplyCharacterFormat(characterformat);
                table[j, 6].AddParagraph().AppendText(sprEmtDTAA_Sheet1.Cells[i, 6].Text).ApplyCharacterFormat(characterformat);
            }

            bookmarkNavigator.MoveToBookmark("EI6");
            bookmarkNavigator.InsertText(txtExemptPass.Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("EI7");
            bookmarkNavigator.InsertText(txtISchEITotal.Text).ApplyCharacterFormat(characterformat);
        }
    }
}
