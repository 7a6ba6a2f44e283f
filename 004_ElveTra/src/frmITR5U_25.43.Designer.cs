using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        void txtAdjustedUnderSec115JC_TextChanged(object sender, EventArgs e)
        {
            txtAdjustedUnderSec115JCb.Text = Conversions.ToString(Conversion.Val(txtAdjustedUnderSec115JC.Text) - Conversion.Val(txtAdjustedUnderSec115JCa.Text));
            if (blnAMTApp == true)
            {
                if (Conversion.Val(txtAMTTotal.Text) > 0)
                {
                    txtTaxPayableUnderSec115JC.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdjustedUnderSec115JC.Text) * 0.185));
                }
                else
                {
                    txtTaxPayableUnderSec115JC.Text = Conversions.ToString(0);
                }
            }
            else
            {
                if (Conversion.Val(txtAdjustedUnderSec115JC.Text) > 2000000d)
                {
                    if (Conversion.Val(txtAMTTotal.Text) > 0)
                    {
                        txtTaxPayableUnderSec115JC.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdjustedUnderSec115JC.Text) * 0.185));
                    }
                    else
                    {
                        txtTaxPayableUnderSec115JC.Text = Conversions.ToString(0);
                    }
                }
                else
                {
                    txtTaxPayableUnderSec115JC.Text = Conversions.ToString(0);
                }
            }
            txtdeemedIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTaxPayableUnderSec115JC.Text) < 0.0d, 0, Conversion.Val(txtTaxPayableUnderSec115JC.Text)));
            txtDeemedTot115JC.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAdjustedUnderSec115JC.Text) < 0.0d, 0, Conversion.Val(txtAdjustedUnderSec115JC.Text)));
        }

        void txtINFRAFAC_POWER_PLNT_TextChanged(object sender, EventArgs e)
        {
            txtTotSchedule80_IA.Text = Conversions.ToString(Conversion.Val(txtINFRAFAC.Text) + Conversion.Val(txtPOWER.Text));
        }

        void WordDEP_DCG(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            {
                string withText;
                string withText2;
                withText = sprDEP_Sheet1.Cells[1, 2].Text;
                {
                    withText2 = "SchDEP1a";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDEP_Sheet1.Cells[2, 2].Text;
                {
                    withText2 = "SchDEP1b";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDEP_Sheet1.Cells[3, 2].Text;
                {
                    withText2 = "SchDEP1c";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDEP_Sheet1.Cells[4, 2].Text;
                {
                    withText2 = "schDEP45";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDEP_Sheet1.Cells[5, 2].Text;
                {
                    withText2 = "SchDEP1d";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDEP_Sheet1.Cells[7, 2].Text;
                {
                    withText2 = "SchDEP2a";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDEP_Sheet1.Cells[8, 2].Text;
                {
                    withText2 = "SchDEP2b";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDEP_Sheet1.Cells[9, 2].Text;
                {
                    withText2 = "SchDEP2c";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDEP_Sheet1.Cells[10, 2].Text;
                {
                    withText2 = "SchDEP2d";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDEP_Sheet1.Cells[11, 2].Text;
                {
                    withText2 = "SchDEP3";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDEP_Sheet1.Cells[12, 2].Text;
                {
                    withText2 = "SchDEP4";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDEP_Sheet1.Cells[13, 2].Text;
                {
                    withText2 = "SchDEP5";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDEP_Sheet1.Cells[14, 2].Text;
                {
                    withText2 = "SchDEP6";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDCG_Sheet1.Cells[1, 2].Text;
                {
                    withText2 = "SchDCG1a";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDCG_Sheet1.Cells[2, 2].Text;
                {
                    withText2 = "SchDCG1b";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDCG_Sheet1.Cells[3, 2].Text;
                {
                    withText2 = "SchDCG1c";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDCG_Sheet1.Cells[4, 2].Text;
                {
                    withText2 = "SchDCG45";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDCG_Sheet1.Cells[5, 2].Text;
                {
                    withText2 = "SchDCG1d";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDCG_Sheet1.Cells[7, 2].Text;
                {
                    withText2 = "SchDCG2a";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDCG_Sheet1.Cells[8, 2].Text;
                {
                    withText2 = "SchDCG2b";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDCG_Sheet1.Cells[9, 2].Text;
                {
                    withText2 = "SchDCG2c";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDCG_Sheet1.Cells[10, 2].Text;
                {
                    withText2 = "SchDCG2d";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDCG_Sheet1.Cells[11, 2].Text;
                {
                    withText2 = "SchDCG3";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDCG_Sheet1.Cells[12, 2].Text;
                {
                    withText2 = "SchDCG4";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDCG_Sheet1.Cells[13, 2].Text;
                {
                    withText2 = "SchDCG5";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
                withText = sprDCG_Sheet1.Cells[14, 2].Text;
                {
                    withText2 = "SchDCG6";
                    bookmarkNavigator.MoveToBookmark(withText2);
                }

                bookmarkNavigator.InsertText(withText).ApplyCharacterFormat(characterformat);
            }
        }
    }
}
