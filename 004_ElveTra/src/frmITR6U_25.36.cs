/*
 * Allocates nine amounts from row 0 of sprCGSetOffLOsses_Sheet1 (columns 3 to 11) against nine
 * balances from column 12 of rows 1 to 9. It draws on one balance after another in a fixed order
 * and writes each piece into rows 1 to 9 of the amount's own column. The balances are local
 * running totals shared by all nine passes, so amounts placed earlier leave less for later ones.
 * The STCGApp entry in TPITRMod1.dtOption picks between two sequences that differ only in where
 * CurSetSCGApp is tried in the first three passes. Finally the column-12 values are copied to
 * sprCurrYearSetoff_Sheet1 and several text boxes.
 */
#pragma warning disable
using System.Data;
using System.Linq;
using System.Windows.Forms;
using MySql.Data.MySqlClient;
using System.Drawing;
using System.Web.UI.WebControls;
using System.Data.OleDb;
using Syncfusion.Drawing;
using Syncfusion.Windows.Forms.Tools;
using Syncfusion.DocIO.DLS;
using System.Security.Cryptography;
using System.Drawing.Printing;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Parsing;
using System.Windows.Media;
using Syncfusion.Compression;
using System.IO.Compression;
using System.Web.UI;
using Control = System.Windows.Forms.Control;
using ToolTip = System.Windows.Forms.ToolTip;
using GroupBox = System.Windows.Forms.GroupBox;
using Font = System.Drawing.Font;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Row 0 of columns 3 to 11 and column 12 of rows 1 to 9 must be filled before this is
        /// called; apart from the option table, those are the only inputs it reads. It returns
        /// nothing: its results are the cells it writes in rows 1 to 9 and the copies made at the
        /// end. The balances are re-read from column 12 on every call, so calling it again on
        /// unchanged input repeats the same allocation rather than continuing from where the last
        /// run stopped.
        /// </summary>
        private void CGSetOff()
        {
            // The locals form two groups. lossCY, SCGAmt15, LCGAmt, LTCGSetoff, LTCGLoss,
            // CurSetSCG15, CurSetSCG30, CurSetLCG20 and CurSetSCGOther are the amounts to place.
            // CurSetSTCG15Per, CurSetSCG20, CurSetSTCG30Per, CurSetSCGApp, CurSetSCGDTAA,
            // CurSetLTCG15Per, CurSetLtcg12_5, CurSetLTCG20 and CurSetLTCGDTAA are the balances
            // they draw on. Both kinds are cut down as pieces are taken, and none is written back
            // to the grid, so their final values do not outlive the call.
            double lossCY = 0;
            double SCGAmt15 = 0, LCGAmt = 0, LTCGSetoff = 0, LTCGLoss = 0;
            double CurSetSCG15 = 0, CurSetSCG30 = 0, CurSetLCG20 = 0, CurSetSCGOther = 0;
            double CurSetSTCG15Per = 0, CurSetLTCG20 = 0, CurSetSCGApp = 0, CurSetSCGDTAA = 0, CurSetSTCG30Per = 0;
            double CurSetLTCGDTAA = 0, CurSetLtcg12_5 = 0, CurSetSCG20 = 0, CurSetLTCG15Per = 0;
            CurSetSCG20 = 0;
            CurSetLtcg12_5 = 0;
            CurSetLTCGDTAA = 0;
            CurSetSCGDTAA = 0;
            CurSetSCGApp = 0;
            CurSetLTCG20 = 0;
            CurSetSCG30 = 0;
            CurSetSCG15 = 0;
            SCGAmt15 = 0;
            LCGAmt = 0;
            lossCY = 0;
            LTCGSetoff = 0;
            LTCGLoss = 0;
            // Row 0 supplies the amounts, one per column from 3 to 11. Conversion.Val takes the
            // leading number of the cell's text, so an empty or non-numeric entry reads as 0 and
            // is then skipped by its pass's > 0 test. Val also stops at a comma, so an entry of
            // "12,500" reads as 12.
            SCGAmt15 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value);
            LCGAmt = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value);
            // lossCY, from column 5, is placed in the first pass, so it has first claim on every
            // balance it uses. LCGAmt and SCGAmt15 are placed second and third, LTCGSetoff fourth,
            // and LTCGLoss last of the nine passes.
            lossCY = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value);
            LTCGSetoff = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value);
            LTCGLoss = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value);
            // The four amounts in columns 8 to 11 are placed in passes five to eight, after
            // LTCGSetoff. Each draws on three balances, all from rows 6 to 9.
            CurSetSCG15 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value);
            CurSetSCG30 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value);
            CurSetLCG20 = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value);
            CurSetSCGOther = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value);
            // Blanks columns 3 to 5 and 7 to 11 of rows 1 to 9 before the new allocation, so in
            // those columns a cell this run does not write shows empty instead of an earlier
            // result. Column 12 is left alone because it holds the balances read just below. The
            // blanking sets Text, while the passes write Value.
            for (int Row = 1; Row <= 9; Row++)
            {
                sprCGSetOffLOsses_Sheet1.Cells[Row, 3].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[Row, 4].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[Row, 5].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[Row, 7].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[Row, 8].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[Row, 9].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[Row, 10].Text = "";
                sprCGSetOffLOsses_Sheet1.Cells[Row, 11].Text = "";
            }
            CurSetSTCG15Per = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            CurSetSCG20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            CurSetSTCG30Per = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            CurSetSCGApp = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            CurSetSCGDTAA = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            CurSetLTCG15Per = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            CurSetLtcg12_5 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            CurSetLTCG20 = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            CurSetLTCGDTAA = Conversions.ToDouble(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);

            // The STCGApp entry of the shared option table decides which of the two allocation
            // sequences runs. When no row has that KeyName the value defaults to "False", so the
            // else branch runs.
            string StrCGApp = "";
            // DataTable.Select with this filter returns every matching row. The same query is
            // repeated on the next line to read KeyValue, so if the key appears more than once
            // only the first match counts.
            if ((TPITRMod1.dtOption.Select("KeyName ='STCGApp'").Length > 0))
            {
                // ToString gives the stored text. A DBNull KeyValue becomes an empty string, which
                // Conversions.ToBoolean below rejects with InvalidCastException.
                StrCGApp = TPITRMod1.dtOption.Select("KeyName ='STCGApp'")[0]["KeyValue"].ToString();
            }
            else
            {
                // A missing STCGApp row behaves exactly like a stored "False" and leads to the
                // else branch's order.
                StrCGApp = "False";
            }
            // Conversions.ToBoolean accepts "True" or "False" in any letter case, and numeric text
            // where non-zero means true; any other text throws. Both branches run the same nine
            // passes in the same order and use the same target cell for each balance. They differ
            // only in where CurSetSCGApp falls in the lossCY, LCGAmt and SCGAmt15 passes: here it
            // is first, second and second, while in the else branch it comes right after
            // CurSetLTCG15Per.
            if ((Conversions.ToBoolean(StrCGApp) == true))
            {
                // Every step in the passes follows one pattern. If the balance covers what is left
                // of the amount, that remainder is written and the amount drops to 0; otherwise
                // the whole balance is written, the amount shrinks by it and the balance becomes
                // 0. Example: lossCY 50,000 with CurSetSCGApp 20,000 and CurSetSCG20 40,000 writes
                // 20,000 and then 30,000 (into row 2, column 5), leaving CurSetSCG20 at 10,000 for
                // later passes.
                if ((lossCY > 0))
                {
                    // With the option on, CurSetSCGApp is drawn first, so lossCY reduces it before
                    // any other balance. A zero or negative balance fails the > 0 test; the step
                    // is then skipped and its cell keeps the blank from the clearing loop.
                    if ((CurSetSCGApp > 0))
                    {
                        if ((CurSetSCGApp >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = lossCY;
                            CurSetSCGApp = CurSetSCGApp - lossCY;
                            // Setting lossCY to 0 does not end the pass. Each later step whose
                            // balance is still positive passes its >= test against 0, writes 0
                            // into its cell and leaves the balance unchanged, so those cells show
                            // 0 rather than blank.
                            lossCY = 0;
                        }
                        else
                        {
                            // When the balance is smaller than what is left, the cell gets the
                            // balance, not lossCY. The written figure is therefore always the part
                            // actually absorbed by this balance.
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = CurSetSCGApp;
                            lossCY = lossCY - CurSetSCGApp;
                            CurSetSCGApp = 0;
                        }
                    }
                    // CurSetSCG20 is the row-2 balance and its share goes to row 2, column 5.
                    // Whatever remains stays available to SCGAmt15, LTCGSetoff and LTCGLoss, the
                    // later passes that also draw on row 2.
                    if ((CurSetSCG20 > 0))
                    {
                        if ((CurSetSCG20 >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = lossCY;
                            CurSetSCG20 = CurSetSCG20 - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = CurSetSCG20;
                            lossCY = lossCY - CurSetSCG20;
                            CurSetSCG20 = 0;
                        }
                    }
                    // CurSetLTCG20 (row 8) is used by every pass except CurSetLCG20's. What lossCY
                    // takes here is no longer available to the seven later passes that also draw
                    // on it.
                    if ((CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = lossCY;
                            CurSetLTCG20 = CurSetLTCG20 - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = CurSetLTCG20;
                            lossCY = lossCY - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    // Example continued: if 2,000 of lossCY remains after CurSetLTCG20 and
                    // CurSetSTCG15Per holds 500, row 1, column 5 gets 500. The balance drops to 0,
                    // and lossCY moves on to CurSetLtcg12_5 with 1,500.
                    if ((CurSetSTCG15Per > 0))
                    {
                        if ((CurSetSTCG15Per >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = lossCY;
                            CurSetSTCG15Per = CurSetSTCG15Per - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = CurSetSTCG15Per;
                            lossCY = lossCY - CurSetSTCG15Per;
                            CurSetSTCG15Per = 0;
                        }
                    }
                    // CurSetLtcg12_5 (row 7) is drawn on by every pass except CurSetSCG30's, so it
                    // is one of the most widely shared balances.
                    if ((CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = lossCY;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = CurSetLtcg12_5;
                            lossCY = lossCY - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    // CurSetLTCG15Per (row 6) is drawn on by every pass except CurSetSCG15's.
                    if ((CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = lossCY;
                            CurSetLTCG15Per = CurSetLTCG15Per - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = CurSetLTCG15Per;
                            lossCY = lossCY - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    // CurSetSCGDTAA (row 5) is drawn on only by the first four passes: lossCY,
                    // LCGAmt, SCGAmt15 and LTCGSetoff. The column-8 to 11 amounts and LTCGLoss
                    // never use it.
                    if ((CurSetSCGDTAA > 0))
                    {
                        if ((CurSetSCGDTAA >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = lossCY;
                            CurSetSCGDTAA = CurSetSCGDTAA - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = CurSetSCGDTAA;
                            lossCY = lossCY - CurSetSCGDTAA;
                            CurSetSCGDTAA = 0;
                        }
                    }
                    // CurSetLTCGDTAA (row 9) is the last balance tried for lossCY. Whatever of
                    // lossCY is still left after this step is not written anywhere and is gone
                    // when the method returns.
                    if ((CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = lossCY;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = CurSetLTCGDTAA;
                            lossCY = lossCY - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                }
                // LCGAmt, from column 4, is placed second and writes to column 4. It starts with
                // CurSetSTCG30Per (row 3), which the lossCY pass does not use, so that balance is
                // still whole here.
                if ((LCGAmt > 0))
                {
                    // Example: LCGAmt 10,000 with CurSetSTCG30Per 4,000 writes 4,000 into row 3,
                    // column 4 and sets the balance to 0. LCGAmt moves on to CurSetSCGApp with
                    // 6,000, and the SCGAmt15 and LTCGSetoff passes then skip row 3.
                    if ((CurSetSTCG30Per > 0))
                    {
                        if ((CurSetSTCG30Per >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = LCGAmt;
                            CurSetSTCG30Per = CurSetSTCG30Per - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = CurSetSTCG30Per;
                            LCGAmt = LCGAmt - CurSetSTCG30Per;
                            CurSetSTCG30Per = 0;
                        }
                    }
                    // This step has no LCGAmt > 0 test. Once LCGAmt is spent, a positive
                    // CurSetSCGApp still writes 0 into row 4, column 4; steps that also test
                    // LCGAmt > 0, like the next one, leave their cell blank instead.
                    if ((CurSetSCGApp > 0))
                    {
                        if ((CurSetSCGApp >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = LCGAmt;
                            CurSetSCGApp = CurSetSCGApp - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = CurSetSCGApp;
                            LCGAmt = LCGAmt - CurSetSCGApp;
                            CurSetSCGApp = 0;
                        }
                    }
                    // The added LCGAmt > 0 test skips the step once LCGAmt is used up. Row 8,
                    // column 4 then keeps the blank from the clearing loop and CurSetLTCG20 is not
                    // touched.
                    if ((LCGAmt > 0) && (CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = LCGAmt;
                            CurSetLTCG20 = CurSetLTCG20 - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = CurSetLTCG20;
                            LCGAmt = LCGAmt - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    // Like the CurSetSCGApp step, this one lacks the LCGAmt > 0 test. With LCGAmt
                    // already at 0 and a positive CurSetSTCG15Per, it records 0 in row 1, column
                    // 4.
                    if ((CurSetSTCG15Per > 0))
                    {
                        if ((CurSetSTCG15Per >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = LCGAmt;
                            CurSetSTCG15Per = CurSetSTCG15Per - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = CurSetSTCG15Per;
                            LCGAmt = LCGAmt - CurSetSTCG15Per;
                            CurSetSTCG15Per = 0;
                        }
                    }
                    // CurSetLtcg12_5 here holds whatever the lossCY pass left of the row-7
                    // balance. The LCGAmt > 0 test keeps row 7, column 4 blank once LCGAmt is
                    // spent.
                    if ((LCGAmt > 0) && (CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = LCGAmt;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = CurSetLtcg12_5;
                            LCGAmt = LCGAmt - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    if ((LCGAmt > 0) && (CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = LCGAmt;
                            CurSetLTCG15Per = CurSetLTCG15Per - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = CurSetLTCG15Per;
                            LCGAmt = LCGAmt - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    // CurSetSCGDTAA is tried before CurSetLTCGDTAA in each pass that uses both, so
                    // the row-5 balance is spent ahead of row 9.
                    if ((CurSetSCGDTAA > 0))
                    {
                        if ((CurSetSCGDTAA >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = LCGAmt;
                            CurSetSCGDTAA = CurSetSCGDTAA - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = CurSetSCGDTAA;
                            LCGAmt = LCGAmt - CurSetSCGDTAA;
                            CurSetSCGDTAA = 0;
                        }
                    }
                    // This is the last balance for LCGAmt. Any remainder after this step is not
                    // written and is discarded with the local.
                    if ((LCGAmt > 0) && (CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = LCGAmt;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = CurSetLTCGDTAA;
                            LCGAmt = LCGAmt - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                }
                // SCGAmt15, from column 3, is placed third and sees only what lossCY and LCGAmt
                // left. Example: if LCGAmt used all of CurSetSTCG30Per, the first step fails its >
                // 0 test, and in this branch SCGAmt15 starts on CurSetSCGApp.
                if ((SCGAmt15 > 0))
                {
                    if ((CurSetSTCG30Per > 0))
                    {
                        if ((CurSetSTCG30Per >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = SCGAmt15;
                            CurSetSTCG30Per = CurSetSTCG30Per - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = CurSetSTCG30Per;
                            SCGAmt15 = SCGAmt15 - CurSetSTCG30Per;
                            CurSetSTCG30Per = 0;
                        }
                    }
                    // In this branch CurSetSCGApp is the second balance offered to SCGAmt15, ahead
                    // of CurSetSCG20. The step has no SCGAmt15 > 0 test, so a spent SCGAmt15 still
                    // writes 0 into row 4, column 3 while the balance is positive.
                    if ((CurSetSCGApp > 0))
                    {
                        if ((CurSetSCGApp >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = SCGAmt15;
                            CurSetSCGApp = CurSetSCGApp - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = CurSetSCGApp;
                            SCGAmt15 = SCGAmt15 - CurSetSCGApp;
                            CurSetSCGApp = 0;
                        }
                    }
                    // CurSetSCG20 may already be reduced here. lossCY is the only earlier pass
                    // that can have drawn on it, because LCGAmt does not use row 2.
                    if ((CurSetSCG20 > 0))
                    {
                        if ((CurSetSCG20 >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = SCGAmt15;
                            CurSetSCG20 = CurSetSCG20 - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = CurSetSCG20;
                            SCGAmt15 = SCGAmt15 - CurSetSCG20;
                            CurSetSCG20 = 0;
                        }
                    }
                    // From here on, the steps also test SCGAmt15 > 0, so once the amount is spent
                    // they skip and leave their cells blank. The one exception is the
                    // CurSetSCGDTAA step, which has no such test.
                    if ((SCGAmt15 > 0) && (CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = SCGAmt15;
                            CurSetLTCG20 = CurSetLTCG20 - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = CurSetLTCG20;
                            SCGAmt15 = SCGAmt15 - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    if ((SCGAmt15 > 0) && (CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = SCGAmt15;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = CurSetLtcg12_5;
                            SCGAmt15 = SCGAmt15 - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    if ((SCGAmt15 > 0) && (CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = SCGAmt15;
                            CurSetLTCG15Per = CurSetLTCG15Per - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = CurSetLTCG15Per;
                            SCGAmt15 = SCGAmt15 - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    // Without an SCGAmt15 > 0 test, a positive CurSetSCGDTAA records 0 in row 5,
                    // column 3 when nothing is left to place.
                    if ((CurSetSCGDTAA > 0))
                    {
                        if ((CurSetSCGDTAA >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = SCGAmt15;
                            CurSetSCGDTAA = CurSetSCGDTAA - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = CurSetSCGDTAA;
                            SCGAmt15 = SCGAmt15 - CurSetSCGDTAA;
                            CurSetSCGDTAA = 0;
                        }
                    }
                    // This is the last balance for SCGAmt15; a remainder past this point is not
                    // recorded.
                    if ((SCGAmt15 > 0) && (CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = SCGAmt15;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = CurSetLTCGDTAA;
                            SCGAmt15 = SCGAmt15 - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                }
                // LTCGSetoff, from column 6, is the fourth pass and writes to column 6. Its order
                // is the same in both branches, rows 3, 8, 2, 1, 7, 6, 5, 9, and CurSetSCGApp (row
                // 4) is not part of it.
                if ((LTCGSetoff > 0))
                {
                    // Every step in this pass tests LTCGSetoff > 0 as well as the balance. So,
                    // unlike the earlier passes, no step writes 0 once the amount is spent; the
                    // cell is simply left as it was.
                    if ((LTCGSetoff > 0) && (CurSetSTCG30Per > 0))
                    {
                        if ((CurSetSTCG30Per >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = LTCGSetoff;
                            CurSetSTCG30Per = CurSetSTCG30Per - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = CurSetSTCG30Per;
                            LTCGSetoff = LTCGSetoff - CurSetSTCG30Per;
                            CurSetSTCG30Per = 0;
                        }
                    }
                    // This pass turns to CurSetLTCG20 before CurSetSCG20. That is the reverse of
                    // the lossCY and SCGAmt15 passes, which try row 2 ahead of row 8.
                    if ((LTCGSetoff > 0) && (CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = LTCGSetoff;
                            CurSetLTCG20 = CurSetLTCG20 - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = CurSetLTCG20;
                            LTCGSetoff = LTCGSetoff - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    if ((LTCGSetoff > 0) && (CurSetSCG20 > 0))
                    {
                        if ((CurSetSCG20 >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = LTCGSetoff;
                            CurSetSCG20 = CurSetSCG20 - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = CurSetSCG20;
                            LTCGSetoff = LTCGSetoff - CurSetSCG20;
                            CurSetSCG20 = 0;
                        }
                    }
                    if ((LTCGSetoff > 0) && (CurSetSTCG15Per > 0))
                    {
                        if ((CurSetSTCG15Per >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = LTCGSetoff;
                            CurSetSTCG15Per = CurSetSTCG15Per - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = CurSetSTCG15Per;
                            LTCGSetoff = LTCGSetoff - CurSetSTCG15Per;
                            CurSetSTCG15Per = 0;
                        }
                    }
                    if ((LTCGSetoff > 0) && (CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = LTCGSetoff;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = CurSetLtcg12_5;
                            LTCGSetoff = LTCGSetoff - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    if ((LTCGSetoff > 0) && (CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = LTCGSetoff;
                            CurSetLTCG15Per = CurSetLTCG15Per - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = CurSetLTCG15Per;
                            LTCGSetoff = LTCGSetoff - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    if ((LTCGSetoff > 0) && (CurSetSCGDTAA > 0))
                    {
                        if ((CurSetSCGDTAA >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = LTCGSetoff;
                            CurSetSCGDTAA = CurSetSCGDTAA - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = CurSetSCGDTAA;
                            LTCGSetoff = LTCGSetoff - CurSetSCGDTAA;
                            CurSetSCGDTAA = 0;
                        }
                    }
                    // Any LTCGSetoff left after the row-9 balance is not written anywhere.
                    if ((LTCGSetoff > 0) && (CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = LTCGSetoff;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = CurSetLTCGDTAA;
                            LTCGSetoff = LTCGSetoff - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                }
                // CurSetSCG15 (column 8) is the fifth pass; it draws on rows 8, 7 and 9 and writes
                // to column 8. In this and the next three passes, a balance of zero or less takes
                // the else branch and writes an explicit 0. Every row such a pass considers
                // therefore ends up holding a number, never a blank, as long as the pass's own
                // amount is positive.
                if ((CurSetSCG15 > 0))
                {
                    // Example: CurSetSCG15 3,000 with 1,000 left in CurSetLTCG20 writes 1,000 into
                    // row 8, column 8 and sets CurSetLTCG20 to 0. The remaining 2,000 is carried
                    // on to CurSetLtcg12_5.
                    if ((CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= CurSetSCG15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = CurSetSCG15;
                            CurSetLTCG20 = CurSetLTCG20 - CurSetSCG15;
                            CurSetSCG15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = CurSetLTCG20;
                            CurSetSCG15 = CurSetSCG15 - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    else
                    {
                        // An empty or used-up CurSetLTCG20 records 0 here rather than leaving the
                        // cell blank.
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
                    }
                    // The inner steps have no CurSetSCG15 > 0 test. Once CurSetSCG15 is spent, a
                    // positive CurSetLtcg12_5 writes 0 through the first branch, so row 7, column
                    // 8 holds a number either way.
                    if ((CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= CurSetSCG15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = CurSetSCG15;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - CurSetSCG15;
                            CurSetSCG15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = CurSetLtcg12_5;
                            CurSetSCG15 = CurSetSCG15 - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                    }
                    // CurSetLTCGDTAA is the last balance for CurSetSCG15; any remainder is not
                    // recorded.
                    if ((CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= CurSetSCG15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = CurSetSCG15;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - CurSetSCG15;
                            CurSetSCG15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = CurSetLTCGDTAA;
                            CurSetSCG15 = CurSetSCG15 - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                    }
                }
                // CurSetLCG20 (column 10) is the sixth pass; it draws on rows 7, 6 and 9 and
                // writes to column 10. It sees CurSetLtcg12_5 and CurSetLTCGDTAA after CurSetSCG15
                // has already drawn on them.
                if ((CurSetLCG20 > 0))
                {
                    // Example: CurSetLCG20 5,000 with CurSetLtcg12_5 at 0 writes 0 into row 7,
                    // column 10 through the else branch. The full 5,000 is then offered to
                    // CurSetLTCG15Per.
                    if ((CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= CurSetLCG20))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = CurSetLCG20;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - CurSetLCG20;
                            CurSetLCG20 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = CurSetLtcg12_5;
                            CurSetLCG20 = CurSetLCG20 - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
                    }
                    if ((CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= CurSetLCG20))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = CurSetLCG20;
                            CurSetLTCG15Per = CurSetLTCG15Per - CurSetLCG20;
                            CurSetLCG20 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = CurSetLTCG15Per;
                            CurSetLCG20 = CurSetLCG20 - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
                    }
                    if ((CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= CurSetLCG20))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = CurSetLCG20;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - CurSetLCG20;
                            CurSetLCG20 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = CurSetLTCGDTAA;
                            CurSetLCG20 = CurSetLCG20 - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                    }
                }
                // CurSetSCG30 (column 9) is the seventh pass; it draws on rows 8, 6 and 9 and
                // writes to column 9. By this point CurSetSCG15 and CurSetLCG20 have already taken
                // their shares of those balances.
                if ((CurSetSCG30 > 0))
                {
                    if ((CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= CurSetSCG30))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = CurSetSCG30;
                            CurSetLTCG20 = CurSetLTCG20 - CurSetSCG30;
                            CurSetSCG30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = CurSetLTCG20;
                            CurSetSCG30 = CurSetSCG30 - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
                    }
                    if ((CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= CurSetSCG30))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = CurSetSCG30;
                            CurSetLTCG15Per = CurSetLTCG15Per - CurSetSCG30;
                            CurSetSCG30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = CurSetLTCG15Per;
                            CurSetSCG30 = CurSetSCG30 - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                    }
                    if ((CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= CurSetSCG30))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = CurSetSCG30;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - CurSetSCG30;
                            CurSetSCG30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = CurSetLTCGDTAA;
                            CurSetSCG30 = CurSetSCG30 - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                    }
                }
                // CurSetSCGOther (column 11) is the eighth pass; it draws on rows 8, 7 and 6 and
                // writes to column 11. It does not draw on row 9.
                if ((CurSetSCGOther > 0))
                {
                    if ((CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= CurSetSCGOther))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = CurSetSCGOther;
                            CurSetLTCG20 = CurSetLTCG20 - CurSetSCGOther;
                            CurSetSCGOther = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = CurSetLTCG20;
                            CurSetSCGOther = CurSetSCGOther - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
                    }
                    if ((CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= CurSetSCGOther))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = CurSetSCGOther;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - CurSetSCGOther;
                            CurSetSCGOther = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = CurSetLtcg12_5;
                            CurSetSCGOther = CurSetSCGOther - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
                    }
                    if ((CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= CurSetSCGOther))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = CurSetSCGOther;
                            CurSetLTCG15Per = CurSetLTCG15Per - CurSetSCGOther;
                            CurSetSCGOther = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = CurSetLTCG15Per;
                            CurSetSCGOther = CurSetSCGOther - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                    }
                }
                // LTCGLoss, from column 7, is placed last against whatever every earlier pass
                // left. Its steps have no > 0 test on the balance, so all eight run and write a
                // value. A zero balance takes the else branch, writes 0 and leaves LTCGLoss
                // unchanged.
                if ((LTCGLoss > 0))
                {
                    // Example: LTCGLoss 7,000 with CurSetSTCG30Per 0 and CurSetSCG20 5,000 writes
                    // 0 into row 3 and 5,000 into row 2, both in column 7. That leaves 2,000 for
                    // CurSetLTCG20.
                    if ((CurSetSTCG30Per >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = LTCGLoss;
                        CurSetSTCG30Per = CurSetSTCG30Per - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = CurSetSTCG30Per;
                        LTCGLoss = LTCGLoss - CurSetSTCG30Per;
                        CurSetSTCG30Per = 0;
                    }
                    // Row 2 is tried before row 8 here, as in the lossCY and SCGAmt15 passes and
                    // unlike the LTCGSetoff pass.
                    if ((CurSetSCG20 >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = LTCGLoss;
                        CurSetSCG20 = CurSetSCG20 - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = CurSetSCG20;
                        LTCGLoss = LTCGLoss - CurSetSCG20;
                        CurSetSCG20 = 0;
                    }
                    if ((CurSetLTCG20 >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = LTCGLoss;
                        CurSetLTCG20 = CurSetLTCG20 - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = CurSetLTCG20;
                        LTCGLoss = LTCGLoss - CurSetLTCG20;
                        CurSetLTCG20 = 0;
                    }
                    // Once LTCGLoss reaches 0, each remaining step takes the first branch and
                    // writes 0, since any balance of 0 or more is >= 0.
                    if ((CurSetSTCG15Per >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = LTCGLoss;
                        CurSetSTCG15Per = CurSetSTCG15Per - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = CurSetSTCG15Per;
                        LTCGLoss = LTCGLoss - CurSetSTCG15Per;
                        CurSetSTCG15Per = 0;
                    }
                    if ((CurSetLtcg12_5 >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = LTCGLoss;
                        CurSetLtcg12_5 = CurSetLtcg12_5 - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = CurSetLtcg12_5;
                        LTCGLoss = LTCGLoss - CurSetLtcg12_5;
                        CurSetLtcg12_5 = 0;
                    }
                    if ((CurSetLTCG15Per >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LTCGLoss;
                        CurSetLTCG15Per = CurSetLTCG15Per - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = CurSetLTCG15Per;
                        LTCGLoss = LTCGLoss - CurSetLTCG15Per;
                        CurSetLTCG15Per = 0;
                    }
                    // CurSetSCGApp is seventh in this pass in both branches, after rows 3, 2, 8,
                    // 1, 7 and 6.
                    if ((CurSetSCGApp >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = LTCGLoss;
                        CurSetSCGApp = CurSetSCGApp - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = CurSetSCGApp;
                        LTCGLoss = LTCGLoss - CurSetSCGApp;
                        CurSetSCGApp = 0;
                    }
                    // Row 9 is the last balance for LTCGLoss; whatever remains is not recorded.
                    if ((CurSetLTCGDTAA >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = LTCGLoss;
                        CurSetLTCGDTAA = CurSetLTCGDTAA - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = CurSetLTCGDTAA;
                        LTCGLoss = LTCGLoss - CurSetLTCGDTAA;
                        CurSetLTCGDTAA = 0;
                    }
                }
            }
            else
            {
                // With STCGApp off or missing, the lossCY pass tries rows 2, 8, 1, 7 and 6 before
                // CurSetSCGApp. That balance therefore takes part of lossCY only when those five
                // fall short.
                if ((lossCY > 0))
                {
                    // The steps from here mirror the other branch. The same pattern applies: a
                    // positive balance writes 0 after the amount is spent, and a non-positive one
                    // is skipped.
                    if ((CurSetSCG20 > 0))
                    {
                        if ((CurSetSCG20 >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = lossCY;
                            CurSetSCG20 = CurSetSCG20 - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value = CurSetSCG20;
                            lossCY = lossCY - CurSetSCG20;
                            CurSetSCG20 = 0;
                        }
                    }
                    if ((CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = lossCY;
                            CurSetLTCG20 = CurSetLTCG20 - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value = CurSetLTCG20;
                            lossCY = lossCY - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    if ((CurSetSTCG15Per > 0))
                    {
                        if ((CurSetSTCG15Per >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = lossCY;
                            CurSetSTCG15Per = CurSetSTCG15Per - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value = CurSetSTCG15Per;
                            lossCY = lossCY - CurSetSTCG15Per;
                            CurSetSTCG15Per = 0;
                        }
                    }
                    if ((CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = lossCY;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value = CurSetLtcg12_5;
                            lossCY = lossCY - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    if ((CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = lossCY;
                            CurSetLTCG15Per = CurSetLTCG15Per - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value = CurSetLTCG15Per;
                            lossCY = lossCY - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    // CurSetSCGApp comes sixth here rather than first. If the balances above
                    // already covered lossCY, a positive CurSetSCGApp only records 0 in its cell
                    // and keeps its full value for the later passes.
                    if ((CurSetSCGApp > 0))
                    {
                        if ((CurSetSCGApp >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = lossCY;
                            CurSetSCGApp = CurSetSCGApp - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value = CurSetSCGApp;
                            lossCY = lossCY - CurSetSCGApp;
                            CurSetSCGApp = 0;
                        }
                    }
                    if ((CurSetSCGDTAA > 0))
                    {
                        if ((CurSetSCGDTAA >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = lossCY;
                            CurSetSCGDTAA = CurSetSCGDTAA - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value = CurSetSCGDTAA;
                            lossCY = lossCY - CurSetSCGDTAA;
                            CurSetSCGDTAA = 0;
                        }
                    }
                    if ((CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= lossCY))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = lossCY;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - lossCY;
                            lossCY = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value = CurSetLTCGDTAA;
                            lossCY = lossCY - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                }
                // This pass matches the other branch's LCGAmt pass, except that CurSetSCGApp moves
                // from second to sixth place, after CurSetLTCG15Per. Rows 3, 8, 1, 7 and 6 are
                // therefore drawn on before row 4.
                if ((LCGAmt > 0))
                {
                    if ((CurSetSTCG30Per > 0))
                    {
                        if ((CurSetSTCG30Per >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = LCGAmt;
                            CurSetSTCG30Per = CurSetSTCG30Per - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value = CurSetSTCG30Per;
                            LCGAmt = LCGAmt - CurSetSTCG30Per;
                            CurSetSTCG30Per = 0;
                        }
                    }
                    // The LCGAmt > 0 test keeps row 8, column 4 blank once the row-3 balance has
                    // covered LCGAmt.
                    if ((LCGAmt > 0) && (CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = LCGAmt;
                            CurSetLTCG20 = CurSetLTCG20 - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value = CurSetLTCG20;
                            LCGAmt = LCGAmt - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    if ((CurSetSTCG15Per > 0))
                    {
                        if ((CurSetSTCG15Per >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = LCGAmt;
                            CurSetSTCG15Per = CurSetSTCG15Per - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value = CurSetSTCG15Per;
                            LCGAmt = LCGAmt - CurSetSTCG15Per;
                            CurSetSTCG15Per = 0;
                        }
                    }
                    if ((LCGAmt > 0) && (CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = LCGAmt;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value = CurSetLtcg12_5;
                            LCGAmt = LCGAmt - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    if ((LCGAmt > 0) && (CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = LCGAmt;
                            CurSetLTCG15Per = CurSetLTCG15Per - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value = CurSetLTCG15Per;
                            LCGAmt = LCGAmt - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    // Without an LCGAmt > 0 test, a positive CurSetSCGApp writes 0 into row 4,
                    // column 4 when the earlier rows already covered LCGAmt.
                    if ((CurSetSCGApp > 0))
                    {
                        if ((CurSetSCGApp >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = LCGAmt;
                            CurSetSCGApp = CurSetSCGApp - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value = CurSetSCGApp;
                            LCGAmt = LCGAmt - CurSetSCGApp;
                            CurSetSCGApp = 0;
                        }
                    }
                    if ((CurSetSCGDTAA > 0))
                    {
                        if ((CurSetSCGDTAA >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = LCGAmt;
                            CurSetSCGDTAA = CurSetSCGDTAA - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value = CurSetSCGDTAA;
                            LCGAmt = LCGAmt - CurSetSCGDTAA;
                            CurSetSCGDTAA = 0;
                        }
                    }
                    if ((LCGAmt > 0) && (CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= LCGAmt))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = LCGAmt;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - LCGAmt;
                            LCGAmt = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value = CurSetLTCGDTAA;
                            LCGAmt = LCGAmt - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                }
                // This pass uses the same steps as the other branch's SCGAmt15 pass, with
                // CurSetSCGApp moved from second place to just after CurSetLTCG15Per. Rows 3, 2,
                // 8, 7 and 6 come first.
                if ((SCGAmt15 > 0))
                {
                    if ((CurSetSTCG30Per > 0))
                    {
                        if ((CurSetSTCG30Per >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = SCGAmt15;
                            CurSetSTCG30Per = CurSetSTCG30Per - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value = CurSetSTCG30Per;
                            SCGAmt15 = SCGAmt15 - CurSetSTCG30Per;
                            CurSetSTCG30Per = 0;
                        }
                    }
                    if ((CurSetSCG20 > 0))
                    {
                        if ((CurSetSCG20 >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = SCGAmt15;
                            CurSetSCG20 = CurSetSCG20 - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value = CurSetSCG20;
                            SCGAmt15 = SCGAmt15 - CurSetSCG20;
                            CurSetSCG20 = 0;
                        }
                    }
                    if ((SCGAmt15 > 0) && (CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = SCGAmt15;
                            CurSetLTCG20 = CurSetLTCG20 - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value = CurSetLTCG20;
                            SCGAmt15 = SCGAmt15 - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    if ((SCGAmt15 > 0) && (CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = SCGAmt15;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value = CurSetLtcg12_5;
                            SCGAmt15 = SCGAmt15 - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    if ((SCGAmt15 > 0) && (CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = SCGAmt15;
                            CurSetLTCG15Per = CurSetLTCG15Per - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value = CurSetLTCG15Per;
                            SCGAmt15 = SCGAmt15 - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    // Here CurSetSCGApp offers to SCGAmt15 only what lossCY and LCGAmt left of it
                    // after their own late use of row 4.
                    if ((CurSetSCGApp > 0))
                    {
                        if ((CurSetSCGApp >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = SCGAmt15;
                            CurSetSCGApp = CurSetSCGApp - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value = CurSetSCGApp;
                            SCGAmt15 = SCGAmt15 - CurSetSCGApp;
                            CurSetSCGApp = 0;
                        }
                    }
                    if ((CurSetSCGDTAA > 0))
                    {
                        if ((CurSetSCGDTAA >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = SCGAmt15;
                            CurSetSCGDTAA = CurSetSCGDTAA - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value = CurSetSCGDTAA;
                            SCGAmt15 = SCGAmt15 - CurSetSCGDTAA;
                            CurSetSCGDTAA = 0;
                        }
                    }
                    if ((SCGAmt15 > 0) && (CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= SCGAmt15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = SCGAmt15;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - SCGAmt15;
                            SCGAmt15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value = CurSetLTCGDTAA;
                            SCGAmt15 = SCGAmt15 - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                }
                // From this pass on, both branches are the same line for line. LTCGSetoff, the
                // four column-8 to 11 amounts and LTCGLoss follow the order and zero-writing rules
                // described in the other branch.
                if ((LTCGSetoff > 0))
                {
                    if ((LTCGSetoff > 0) && (CurSetSTCG30Per > 0))
                    {
                        if ((CurSetSTCG30Per >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = LTCGSetoff;
                            CurSetSTCG30Per = CurSetSTCG30Per - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value = CurSetSTCG30Per;
                            LTCGSetoff = LTCGSetoff - CurSetSTCG30Per;
                            CurSetSTCG30Per = 0;
                        }
                    }
                    if ((LTCGSetoff > 0) && (CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = LTCGSetoff;
                            CurSetLTCG20 = CurSetLTCG20 - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value = CurSetLTCG20;
                            LTCGSetoff = LTCGSetoff - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    if ((LTCGSetoff > 0) && (CurSetSCG20 > 0))
                    {
                        if ((CurSetSCG20 >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = LTCGSetoff;
                            CurSetSCG20 = CurSetSCG20 - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value = CurSetSCG20;
                            LTCGSetoff = LTCGSetoff - CurSetSCG20;
                            CurSetSCG20 = 0;
                        }
                    }
                    if ((LTCGSetoff > 0) && (CurSetSTCG15Per > 0))
                    {
                        if ((CurSetSTCG15Per >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = LTCGSetoff;
                            CurSetSTCG15Per = CurSetSTCG15Per - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value = CurSetSTCG15Per;
                            LTCGSetoff = LTCGSetoff - CurSetSTCG15Per;
                            CurSetSTCG15Per = 0;
                        }
                    }
                    if ((LTCGSetoff > 0) && (CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = LTCGSetoff;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value = CurSetLtcg12_5;
                            LTCGSetoff = LTCGSetoff - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    if ((LTCGSetoff > 0) && (CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = LTCGSetoff;
                            CurSetLTCG15Per = CurSetLTCG15Per - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value = CurSetLTCG15Per;
                            LTCGSetoff = LTCGSetoff - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    if ((LTCGSetoff > 0) && (CurSetSCGDTAA > 0))
                    {
                        if ((CurSetSCGDTAA >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = LTCGSetoff;
                            CurSetSCGDTAA = CurSetSCGDTAA - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value = CurSetSCGDTAA;
                            LTCGSetoff = LTCGSetoff - CurSetSCGDTAA;
                            CurSetSCGDTAA = 0;
                        }
                    }
                    if ((LTCGSetoff > 0) && (CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= LTCGSetoff))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = LTCGSetoff;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - LTCGSetoff;
                            LTCGSetoff = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value = CurSetLTCGDTAA;
                            LTCGSetoff = LTCGSetoff - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                }
                // CurSetSCG15 again draws on rows 8, 7 and 9, writing an explicit 0 for each
                // balance that is zero or less.
                if ((CurSetSCG15 > 0))
                {
                    if ((CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= CurSetSCG15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = CurSetSCG15;
                            CurSetLTCG20 = CurSetLTCG20 - CurSetSCG15;
                            CurSetSCG15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = CurSetLTCG20;
                            CurSetSCG15 = CurSetSCG15 - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value = 0;
                    }
                    if ((CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= CurSetSCG15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = CurSetSCG15;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - CurSetSCG15;
                            CurSetSCG15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = CurSetLtcg12_5;
                            CurSetSCG15 = CurSetSCG15 - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value = 0;
                    }
                    if ((CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= CurSetSCG15))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = CurSetSCG15;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - CurSetSCG15;
                            CurSetSCG15 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = CurSetLTCGDTAA;
                            CurSetSCG15 = CurSetSCG15 - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value = 0;
                    }
                }
                // CurSetLCG20 draws on rows 7, 6 and 9 into column 10, after CurSetSCG15 has used
                // rows 7 and 9.
                if ((CurSetLCG20 > 0))
                {
                    if ((CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= CurSetLCG20))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = CurSetLCG20;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - CurSetLCG20;
                            CurSetLCG20 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = CurSetLtcg12_5;
                            CurSetLCG20 = CurSetLCG20 - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value = 0;
                    }
                    if ((CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= CurSetLCG20))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = CurSetLCG20;
                            CurSetLTCG15Per = CurSetLTCG15Per - CurSetLCG20;
                            CurSetLCG20 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = CurSetLTCG15Per;
                            CurSetLCG20 = CurSetLCG20 - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value = 0;
                    }
                    if ((CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= CurSetLCG20))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = CurSetLCG20;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - CurSetLCG20;
                            CurSetLCG20 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = CurSetLTCGDTAA;
                            CurSetLCG20 = CurSetLCG20 - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value = 0;
                    }
                }
                // CurSetSCG30 draws on rows 8, 6 and 9 into column 9, after the two passes above.
                if ((CurSetSCG30 > 0))
                {
                    if ((CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= CurSetSCG30))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = CurSetSCG30;
                            CurSetLTCG20 = CurSetLTCG20 - CurSetSCG30;
                            CurSetSCG30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = CurSetLTCG20;
                            CurSetSCG30 = CurSetSCG30 - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value = 0;
                    }
                    if ((CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= CurSetSCG30))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = CurSetSCG30;
                            CurSetLTCG15Per = CurSetLTCG15Per - CurSetSCG30;
                            CurSetSCG30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = CurSetLTCG15Per;
                            CurSetSCG30 = CurSetSCG30 - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value = 0;
                    }
                    if ((CurSetLTCGDTAA > 0))
                    {
                        if ((CurSetLTCGDTAA >= CurSetSCG30))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = CurSetSCG30;
                            CurSetLTCGDTAA = CurSetLTCGDTAA - CurSetSCG30;
                            CurSetSCG30 = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = CurSetLTCGDTAA;
                            CurSetSCG30 = CurSetSCG30 - CurSetLTCGDTAA;
                            CurSetLTCGDTAA = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value = 0;
                    }
                }
                // CurSetSCGOther draws on rows 8, 7 and 6 into column 11.
                if ((CurSetSCGOther > 0))
                {
                    if ((CurSetLTCG20 > 0))
                    {
                        if ((CurSetLTCG20 >= CurSetSCGOther))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = CurSetSCGOther;
                            CurSetLTCG20 = CurSetLTCG20 - CurSetSCGOther;
                            CurSetSCGOther = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = CurSetLTCG20;
                            CurSetSCGOther = CurSetSCGOther - CurSetLTCG20;
                            CurSetLTCG20 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value = 0;
                    }
                    if ((CurSetLtcg12_5 > 0))
                    {
                        if ((CurSetLtcg12_5 >= CurSetSCGOther))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = CurSetSCGOther;
                            CurSetLtcg12_5 = CurSetLtcg12_5 - CurSetSCGOther;
                            CurSetSCGOther = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = CurSetLtcg12_5;
                            CurSetSCGOther = CurSetSCGOther - CurSetLtcg12_5;
                            CurSetLtcg12_5 = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value = 0;
                    }
                    if ((CurSetLTCG15Per > 0))
                    {
                        if ((CurSetLTCG15Per >= CurSetSCGOther))
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = CurSetSCGOther;
                            CurSetLTCG15Per = CurSetLTCG15Per - CurSetSCGOther;
                            CurSetSCGOther = 0;
                        }
                        else
                        {
                            sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = CurSetLTCG15Per;
                            CurSetSCGOther = CurSetSCGOther - CurSetLTCG15Per;
                            CurSetLTCG15Per = 0;
                        }
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value = 0;
                    }
                }
                // LTCGLoss again runs all eight steps without a balance test, so rows 1 to 4 and 6
                // to 9 of column 7 each receive a value.
                if ((LTCGLoss > 0))
                {
                    if ((CurSetSTCG30Per >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = LTCGLoss;
                        CurSetSTCG30Per = CurSetSTCG30Per - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value = CurSetSTCG30Per;
                        LTCGLoss = LTCGLoss - CurSetSTCG30Per;
                        CurSetSTCG30Per = 0;
                    }
                    if ((CurSetSCG20 >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = LTCGLoss;
                        CurSetSCG20 = CurSetSCG20 - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value = CurSetSCG20;
                        LTCGLoss = LTCGLoss - CurSetSCG20;
                        CurSetSCG20 = 0;
                    }
                    if ((CurSetLTCG20 >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = LTCGLoss;
                        CurSetLTCG20 = CurSetLTCG20 - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value = CurSetLTCG20;
                        LTCGLoss = LTCGLoss - CurSetLTCG20;
                        CurSetLTCG20 = 0;
                    }
                    if ((CurSetSTCG15Per >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = LTCGLoss;
                        CurSetSTCG15Per = CurSetSTCG15Per - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value = CurSetSTCG15Per;
                        LTCGLoss = LTCGLoss - CurSetSTCG15Per;
                        CurSetSTCG15Per = 0;
                    }
                    if ((CurSetLtcg12_5 >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = LTCGLoss;
                        CurSetLtcg12_5 = CurSetLtcg12_5 - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value = CurSetLtcg12_5;
                        LTCGLoss = LTCGLoss - CurSetLtcg12_5;
                        CurSetLtcg12_5 = 0;
                    }
                    if ((CurSetLTCG15Per >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = LTCGLoss;
                        CurSetLTCG15Per = CurSetLTCG15Per - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value = CurSetLTCG15Per;
                        LTCGLoss = LTCGLoss - CurSetLTCG15Per;
                        CurSetLTCG15Per = 0;
                    }
                    if ((CurSetSCGApp >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = LTCGLoss;
                        CurSetSCGApp = CurSetSCGApp - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value = CurSetSCGApp;
                        LTCGLoss = LTCGLoss - CurSetSCGApp;
                        CurSetSCGApp = 0;
                    }
                    if ((CurSetLTCGDTAA >= LTCGLoss))
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = LTCGLoss;
                        CurSetLTCGDTAA = CurSetLTCGDTAA - LTCGLoss;
                        LTCGLoss = 0;
                    }
                    else
                    {
                        sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value = CurSetLTCGDTAA;
                        LTCGLoss = LTCGLoss - CurSetLTCGDTAA;
                        CurSetLTCGDTAA = 0;
                    }
                }
            }
            // Copies the column-12 balances into column 1 of sprCurrYearSetoff_Sheet1 and into
            // text boxes. The values are read again from the grid with Conversion.Val rather than
            // taken from the locals. Since this method never writes column 12, they are the
            // starting balances, not what the passes left. Grid rows 1, 3, 4, 5, 6, 8 and 9 go to
            // target rows 6 to 12 in that order.
            sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
            // Conversions.ToString gives the plain form of the number without digit grouping; for
            // example 12500 becomes "12500".
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));

            sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));

            sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));

            sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));

            sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
            txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));

            // Row 8 goes to row 11 and row 9 to row 12. Grid rows 2 and 7 are not part of the rows
            // 6 to 12 block and are copied separately below.
            sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));
            sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));

            // Grid rows 2 and 7 are copied into rows 16 and 17, apart from the block of rows 6 to
            // 12 filled above.
            sprCurrYearSetoff_Sheet1.Cells[16, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
            txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));

            sprCurrYearSetoff_Sheet1.Cells[17, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
            txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
        }
    }
}
