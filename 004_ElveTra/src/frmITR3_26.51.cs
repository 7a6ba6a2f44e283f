/*
 * Copies the 80DD, 80U and 80GGC deduction schedules from a parsed ITR3 JSON object into three
 * spreadsheet grids on the form. Each block resets the shared row index field i to 0, adds a row
 * to its sheet when i reaches the last row, writes the values column by column, and then advances
 * i. The 80DD and 80U schedules are single objects that fill one row each, while 80GGC loops over
 * its detail list and writes one row per donation. After all three blocks, the 80GGC change
 * handler runs with null arguments.
 */
using System.Windows.Forms;
using System.Security.Cryptography;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using BriteRex.API21;
using FarPoint.Win.Spread.Model;
using Newtonsoft.Json;
using System.Xml.Serialization;
using System.IO.Compression;
using Microsoft.VisualBasic.FileIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;

using System.Data.SqlClient;
using WD = Microsoft.Office.Interop.Word;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using static ElveTra.frmITR3_26;


namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        /// <summary>
        /// ITR3 is passed by ref but is only read here, and a null schedule leaves its grid
        /// untouched.
        /// </summary>
        private void Import80DD_80U_80GGC(ref ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
        {
            
            // i is a form field rather than a local, so each schedule block resets it to start
            // writing at the top of its own sheet.
            this.i = 0;
    
           
           
            if (!Information.IsNothing(ITR3.Schedule80DD))
            {
                // Keeps a spare row below the row being written: with RowCount 1 and i 0, 0 >= 0
                // holds and RowCount becomes 2.
                if (this.i >= checked(this.spr80DD_Sheet1.RowCount - 1))
                {
                    SheetView ofR = spr80DD_Sheet1;
                    ofR.RowCount = checked(ofR.RowCount + 1);
                }

                spr80DD_Sheet1.Cells[i, 0].Value = ITR3.Schedule80DD.NatureOfDisability;
                // Val yields 0 for empty or non-numeric text, so an amount that is not above zero
                // leaves the cell as it was.
                if (Conversion.Val(ITR3.Schedule80DD.DeductionAmount) > 0.0)
                {
                    spr80DD_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.Schedule80DD.DeductionAmount);
                }
                spr80DD_Sheet1.Cells[i, 2].Value = ITR3.Schedule80DD.DependentType;
                spr80DD_Sheet1.Cells[i, 3].Text = ITR3.Schedule80DD.DependentPan;
                spr80DD_Sheet1.Cells[i, 4].Text = ITR3.Schedule80DD.DependentAadhaar;
                // IsDate guards the ToDate call, so a missing or unparsable date leaves the cell
                // unchanged, and a valid one is written as dd/MM/yyyy.
                if (Information.IsDate(ITR3.Schedule80DD.Form10IAFilingDate))
                {
                    spr80DD_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(ITR3.Schedule80DD.Form10IAFilingDate), "dd/MM/yyyy");
                }
                spr80DD_Sheet1.Cells[i, 6].Text = ITR3.Schedule80DD.Form10IAAckNum;
                spr80DD_Sheet1.Cells[i, 7].Text = ITR3.Schedule80DD.UDIDNum;
          
                // Columns 0, 2 and 8 of this sheet are set through Value, while the other columns
                // are set through Text.
                spr80DD_Sheet1.Cells[i, 8].Value=ITR3.Schedule80DD.TypeOfDisability;
                spr80DD_Sheet1.Cells[i, 9].Text = ITR3.Schedule80DD.FormAckNum11A;

                i = checked(this.i + 1);
            }
            this.i = 0;
            if (!Information.IsNothing(ITR3.Schedule80U))
            {
                if (this.i >= checked(this.spr80U_Sheet1.RowCount - 1))
                {
                    SheetView ofR = spr80U_Sheet1;
                    ofR.RowCount = checked(ofR.RowCount + 1);
                }
                spr80U_Sheet1.Cells[i, 0].Value = ITR3.Schedule80U.NatureOfDisability;
                if (Conversion.Val(ITR3.Schedule80U.DeductionAmount) > 0.0)
                {
                    spr80U_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.Schedule80U.DeductionAmount);
                }


                // The 80U sheet has no dependent columns, so the filing date sits in column 2 and
                // the later fields shift left compared with 80DD.
                if (Information.IsDate(ITR3.Schedule80U.Form10IAFilingDate))
                {
                    spr80U_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(ITR3.Schedule80U.Form10IAFilingDate), "dd/MM/yyyy");
                }
                spr80U_Sheet1.Cells[i, 3].Text = ITR3.Schedule80U.Form10IAAckNum;
                spr80U_Sheet1.Cells[i, 4].Text = ITR3.Schedule80U.UDIDNum;
                // Here TypeOfDisability is written as Text, whereas the 80DD block writes it
                // through Value.
                spr80U_Sheet1.Cells[i, 5].Text = ITR3.Schedule80U.TypeOfDisability;
                spr80U_Sheet1.Cells[i, 6].Text = ITR3.Schedule80U.FormAckNum11A;

                i = checked(this.i + 1);
            }



            i = 0;
            if (!Information.IsNothing(ITR3.Schedule80GGC))
            {


                // A null detail list skips the loop and leaves the 80GGC sheet as it was.
                if (ITR3.Schedule80GGC.Schedule80GGCDetails != null && !Information.IsNothing(ITR3.Schedule80GGC.Schedule80GGCDetails))
                {
                

                    foreach (ITR3_26MainJson.ITRJSon.Schedule80GGCJson.Schedule80GGCDetailsJson Schedule80GGCDetailsJson in ITR3.Schedule80GGC.Schedule80GGCDetails)
                    {
                        if (this.i >= checked(this.spr80GGC_Sheet1.RowCount - 1))
                        {
                            SheetView ofR = this.spr80GGC_Sheet1;
                            ofR.RowCount = checked(ofR.RowCount + 1);
                        }
                        if (Information.IsDate(Schedule80GGCDetailsJson.DonationDate))
                        {
                            spr80GGC_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(Schedule80GGCDetailsJson.DonationDate), "dd/MM/yyyy");

                        }
                        // Donation amounts are written with no positive-value check, so zero
                        // amounts also appear in the sheet.
                        spr80GGC_Sheet1.Cells[i, 1].Text = Conversions.ToString(Schedule80GGCDetailsJson.DonationAmtCash);
                        spr80GGC_Sheet1.Cells[i, 2].Text = Conversions.ToString(Schedule80GGCDetailsJson.DonationAmtOtherMode);
                        spr80GGC_Sheet1.Cells[i, 3].Text = Conversions.ToString(Schedule80GGCDetailsJson.DonationAmt);
                        spr80GGC_Sheet1.Cells[i, 4].Text = Conversions.ToString(Schedule80GGCDetailsJson.EligibleDonationAmt);
                        spr80GGC_Sheet1.Cells[i, 5].Text = Schedule80GGCDetailsJson.TransactionRefNum;
                        spr80GGC_Sheet1.Cells[i, 6].Text = Schedule80GGCDetailsJson.IFSCCode;

                        spr80GGC_Sheet1.Cells[i, 7].Text = Schedule80GGCDetailsJson.PoliticalPartyName;
                        spr80GGC_Sheet1.Cells[i, 8].Text = Schedule80GGCDetailsJson.PoliticalPartyPAN;

                        i = checked(this.i + 1);
                    }
                }
               
            }

            // Runs after the rows are loaded, with null sender and arguments, and runs even when
            // the schedule is absent.
            this.spr80GGC_Change(null, null);

        }




    }

}
