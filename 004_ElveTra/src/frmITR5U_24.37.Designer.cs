using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// AY 2024-25 Updated - 1. Get table for PL fields, 2. Save the PL fields to FinAmountDetails using SavePL_BS_DetailsinFin() function
        /// </summary>
        /// <param name="intFinAss"></param>
        private void SavePL_BS_DetailsinFin(long intFinAss)
        {
            TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + TPITRMod1.strFY + "'";
            Connect.RunSql(TPITRMod1.strsql);
            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + TPITRMod1.strFY + "'";
            var dtable = Connect.GetTable(TPITRMod1.strsql);
            DataRow drow;
            {
                var withBlock = dtPL_AOI;
                int loopTo = withBlock.Rows.Count - 1;
                for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
                {
                    drow = dtable.NewRow();
                    drow["AssesseeNo"] = intFinAss.ToString();
                    drow["FY"] = TPITRMod1.strFY;
                    drow["Header"] = GetHeaderText(withBlock.Rows[i]["Description"].ToString());
                    drow["BusinessName"] = "";
                    drow["AccountType"] = "PL";
                    drow["Discription"] = withBlock.Rows[i]["Col1"].ToString();
                    drow["Amount"] = withBlock.Rows[i]["Col2"].ToString();
                    dtable.Rows.Add(drow);
                }
            }
            {
                var withBlock = dtPL_OthEx;
                int loopTo2 = withBlock.Rows.Count - 1;
                for (int i = 0, loopTo3 = loopTo2; i <= loopTo3; i++)
                {
                    drow = dtable.NewRow();
                    drow["AssesseeNo"] = intFinAss.ToString();
                    drow["FY"] = TPITRMod1.strFY;
                    drow["Header"] = GetHeaderText(withBlock.Rows[i]["Description"].ToString());
                    drow["BusinessName"] = "";
                    drow["AccountType"] = "PL";
                    drow["Discription"] = withBlock.Rows[i]["Col1"].ToString();
                    drow["Amount"] = withBlock.Rows[i]["Col2"].ToString();
                    dtable.Rows.Add(drow);
                }
            }
            {
                var withBlock = dtPL_BadD;
                int loopTo4 = withBlock.Rows.Count - 1;
                for (int i = 0, loopTo5 = loopTo4; i <= loopTo5; i++)
                {
                    drow = dtable.NewRow();
                    drow["AssesseeNo"] = intFinAss.ToString();
                    drow["FY"] = TPITRMod1.strFY;
                    drow["Header"] = GetHeaderText(withBlock.Rows[i]["Description"].ToString());
                    drow["BusinessName"] = "";
                    drow["AccountType"] = "PL";
                    drow["Discription"] = withBlock.Rows[i]["Col1"].ToString();
                    drow["Amount"] = withBlock.Rows[i]["Col2"].ToString();
                    dtable.Rows.Add(drow);
                }
            }
            {
                var withBlock = dtPL_OthBadD;
                int loopTo6 = withBlock.Rows.Count - 1;
                for (int i = 0, loopTo7 = loopTo6; i <= loopTo7; i++)
                {
                    drow = dtable.NewRow();
                    drow["AssesseeNo"] = intFinAss.ToString();
                    drow["AY"] = TPITRMod1.strFY;
                    drow["Description"] = "PLBaddbts";
                    drow["Col1"] = withBlock.Rows[i]["Col1"].ToString();
                    drow["Col2"] = withBlock.Rows[i]["Col2"].ToString();
                    drow["Col3"] = withBlock.Rows[i]["Col3"].ToString();
                    drow["Col4"] = withBlock.Rows[i]["Col4"].ToString();
                    drow["Col5"] = withBlock.Rows[i]["Col5"].ToString();
                    drow["Col6"] = withBlock.Rows[i]["Col6"].ToString();
                    drow["Col7"] = withBlock.Rows[i]["Col7"].ToString();
                    drow["Col8"] = withBlock.Rows[i]["Col8"].ToString();
                    drow["Col9"] = withBlock.Rows[i]["Col9"].ToString();
                    drow["Col10"] = withBlock.Rows[i]["Col10"].ToString();
                    drow["ITRType"] = "";
                    dtable.Rows.Add(drow);
                }
            }
            {
                var withBlock = dtPL_TR_OOR;
                int loopTo8 = withBlock.Rows.Count - 1;
                for (int i = 0, loopTo9 = loopTo8; i <= loopTo9; i++)
                {
                    drow = dtable.NewRow();
                    drow["AssesseeNo"] = intFinAss.ToString();
                    drow["FY"] = TPITRMod1.strFY;
                    drow["Header"] = GetHeaderText(withBlock.Rows[i]["Description"].ToString());
                    drow["BusinessName"] = "";
                    drow["AccountType"] = "PL";
                    drow["Discription"] = withBlock.Rows[i]["Col1"].ToString();
                    drow["Amount"] = withBlock.Rows[i]["Col2"].ToString();
                    dtable.Rows.Add(drow);
                }
            }
            {
                var withBlock = dtPL_TR_ODE;
                int loopTo10 = withBlock.Rows.Count - 1;
                for (int i = 0, loopTo11 = loopTo10; i <= loopTo11; i++)
                {
                    drow = dtable.NewRow();
                    drow["AssesseeNo"] = intFinAss.ToString();
                    drow["FY"] = TPITRMod1.strFY;
                    drow["Header"] = GetHeaderText(withBlock.Rows[i]["Description"].ToString());
                    drow["BusinessName"] = "";
                    drow["AccountType"] = "PL";
                    drow["Discription"] = withBlock.Rows[i]["Col1"].ToString();
                    drow["Amount"] = withBlock.Rows[i]["Col2"].ToString();
                    dtable.Rows.Add(drow);
                }
            }
            Connect.UpdateDataSet(TPITRMod1.strsql, dtable);
        }

        public string GetHeaderText(string Header)
        {
            var tabno = Header;
            switch (tabno ?? "")
            {
                case "PL_AOI":
                    {
                        Header = "Any other income-PL Account";
                        break;
                    }

                case "PL_OthEx":
                    {
                        Header = "Other Expences-PL Account";
                        break;
                    }

                case "PL_BadD":
                    {
                        Header = "Bad debts-PL Account";
                        break;
                    }

                case "PL_OthBadD":
                    {
                        Header = "PLBaddbts";
                        break;
                    }

                case "PL_TR_OOR":
                    {
                        Header = "Other operating revenues-Trading";
                        break;
                    }

                case "PL_TR_ODE":
                    {
                        Header = "Other direct expenses-Trading";
                        break;
                    }
            }
            return Header;
        }

        private void txtINDSRTL_JK_TextChanged(object sender, EventArgs e)
        {
            txtTotSchedule80_IB.Text = Conversions.ToString(Conversion.Val(txtINDSRTL_JK.Text) + Conversion.Val(txtCOMM_PROD.Text) + Conversion.Val(txtHOUSING_PROJECT.Text) + Conversion.Val(txtFRIUTS_VEGTBLE.Text) + Conversion.Val(txtSTOR_TRANS.Text));
        }

        private void txtINDSTRL_SIKKIM_TextChanged(object sender, EventArgs e)
        {
            txtTotSchedule80_IC.Text = Conversions.ToString(Conversion.Val(txtINDSTRL_SIKKIM.Text) + Conversion.Val(txtINDSRTL_HP.Text) + Conversion.Val(txtINDSRTL_UTTARANCHAL.Text) + Conversion.Val(txtTotDeductInNorthEast.Text));
        }

        private void txtINDSRTL_ASSAM_TextChanged(object sender, EventArgs e)
        {
            txtTotDeductInNorthEast.Text = Conversions.ToString(Conversion.Val(txtINDSRTL_ASSAM.Text) + Conversion.Val(txtINDSRTL_ARUNPRADESH.Text) + Conversion.Val(txtINDSRTL_MANIPUR.Text) + Conversion.Val(txtINDSRTL_MIZORAM.Text) + Conversion.Val(txtINDSRTL_MEGHALAYA.Text) + Conversion.Val(txtINDSRTL_NAGALND.Text) + Conversion.Val(txtINDSRTL_TRIPURA.Text));
        }

        private void txtDeductClaimSec6A_TextChanged(object sender, EventArgs e)
        {
            txtAMTTotal.Text = Conversions.ToString(Conversion.Val(txtDeductClaimSec6A.Text) + Conversion.Val(txtDeductClaimSec10AA.Text) + Conversion.Val(txtDeductClaimSec35AD.Text));
        }

        private void txtTotalIncItem13_TextChanged(object sender, EventArgs e)
        {
            txtAdjustedUnderSec115JC.Text = Conversions.ToString(Conversion.Val(txtTotalIncItem13.Text) + Conversion.Val(txtAMTTotal.Text));
        }

        private void txtAdjustedUnderSec115JC_TextChanged(object sender, EventArgs e)
        {
            txtAdjustedUnderSec115JCb.Text = Conversions.ToString(Conversion.Val(txtAdjustedUnderSec115JC.Text) - Conversion.Val(txtAdjustedUnderSec115JCa.Text));
            if (blnAMTApp)
            {
                if (Conversion.Val(txtAMTTotal.Text) > 0d)
                {
                    txtTaxPayableUnderSec115JC.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdjustedUnderSec115JC.Text) * 0.185d));
                }
                else
                {
                    txtTaxPayableUnderSec115JC.Text = Conversions.ToString(0);
                }
            }
            else if (Conversion.Val(txtAdjustedUnderSec115JC.Text) > 2000000d & Conversion.Val(txtAMTTotal.Text) > 0d)
            {
                // 18.5%
                {
                    txtTaxPayableUnderSec115JC.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAdjustedUnderSec115JC.Text) * 0.185d));
                }
            }
            else
            {
                txtTaxPayableUnderSec115JC.Text = Conversions.ToString(0);
            }
            txtdeemedIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTaxPayableUnderSec115JC.Text) < 0d, 0, Conversion.Val(txtTaxPayableUnderSec115JC.Text)));
            txtDeemedTot115JC.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAdjustedUnderSec115JC.Text) < 0d, 0, Conversion.Val(txtAdjustedUnderSec115JC.Text)));
        }

        private void txtINFRAFAC_POWER_PLNT_TextChanged(object sender, EventArgs e)
        {
            txtTotSchedule80_IA.Text = Conversions.ToString(Conversion.Val(txtINFRAFAC.Text) + Conversion.Val(txtPOWER.Text));
        }
        // AY 2024-25 Updated-Changed Word file Bookmark text to resolve SpreadSheet in HTML/pdf issue
        private void WordDEP_DCG(ref Syncfusion.DocIO.DLS.BookmarksNavigator bookmarkNavigator, ref Syncfusion.DocIO.DLS.WCharacterFormat characterformat, ref Syncfusion.DocIO.DLS.WordDocument document)
        {
            // DEP Word file Bookmarks
            bookmarkNavigator.MoveToBookmark("SchDEP1a");
            // SchDEP1a - (i) at Motor Cars
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP1b");
            // SchDEP1b - (i) at Amount paid in cash .1 for DEP in word file
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[2, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP1c");
            // SchDEP1c - (i) at Amount paid by any mode other than cash in India Increased depreciation .2 for DEP in  word file
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[3, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("schDEP45");
            // schDEP45 - (i) at Amount paid outside India or payment made in foreign currency and not chargeable under cash .3 for DEP in word file
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[4, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP1d");
            // SchDEP1d - (i) at Total a.1 + a.2 + a.3 for DEP in word file
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[5, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP2a");
            // SchDEP2a - (ii) at Self-employed b.1->Indian currency for DEP in word file
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[7, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP2b");
            // SchDEP2b - (ii) at Self-employed b.2->Foreign currency for DEP in word file
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[8, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP2c");
            // SchDEP2c - (ii) at Self-employed b.3->Total for DEP in word file
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[9, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP2d");
            // SchDEP2d - (ii) at Amortisation for DEP in word file
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[10, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP3");
            // SchDEP3 - (iii) Grand Total
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[11, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP4");
            // SchDEP4 - (iv) Aggregate of items a.1 + a.2 + a.3 + b.3 + (b.4) to the extent utilised during the year
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[12, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP5");
            // SchDEP5 - (v) Aggregate of items a.1 + a.2 + a.3 + b.3 utilised
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[13, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDEP6");
            // SchDEP6 - (vi) Short-fall (v) - (iv) utilised
            bookmarkNavigator.InsertText(sprDEP_Sheet1.Cells[14, 2].Text).ApplyCharacterFormat(characterformat);
            // DCG in Word file Bookmarks
            bookmarkNavigator.MoveToBookmark("SchDCG1a");
            // SchDCG1a - (i) at Motor Cars
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[1, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG1b");
            // SchDCG1b - (i) at Amount paid in cash .1
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[2, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG1c");
            // SchDCG1c - (i) at Amount paid by any mode other than cash in India (Increased depreciation) .2
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[3, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG45");
            // SchDCG45 - (i) at Amount paid outside India or payment made in foreign currency and not chargeable under cash .3 for DCG in word file
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[4, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG1d");
            // SchDCG1d - (i) at Total a.1 + a.2 + a.3 for DCG in word file
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[5, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG2a");
            // SchDCG2a - (ii) at Self-employed b.1->Indian currency
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[7, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG2b");
            // SchDCG2b - (ii) at Self-employed b.2->Foreign currency
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[8, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG2c");
            // SchDCG2c - (ii) at Self-employed b.3->Total
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[9, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG2d");
            // SchDCG2d - (ii) at Amortisation
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[10, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG3");
            // SchDCG3 - At Grand Total (iii)
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[11, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG4");
            // SchDCG4- (iv) Aggregate of items a.1 + a.2 + a.3 + b.3 + (b.4) to the extent utilised during the year
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[12, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG5");
            // SchDCG5 - (v) Aggregate of items a.1 + a.2 + a.3 + b.3 utilised
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[13, 2].Text).ApplyCharacterFormat(characterformat);
            bookmarkNavigator.MoveToBookmark("SchDCG6");
            // SchDCG6 - (vi) Short-fall (v) - (iv) utilised
            bookmarkNavigator.InsertText(sprDCG_Sheet1.Cells[14, 2].Text).ApplyCharacterFormat(characterformat);
        }
    }
}
