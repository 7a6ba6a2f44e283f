/*
 * Moves the VDA schedule in both directions between the sprVDA grid and the ScheduleVDA part of an
 * ITR6JSon object. GenerateScheduleVDA reads grid rows into detail records and copies the two
 * total text boxes. ImportScheduleVDA writes detail records back into grid rows and then fills the
 * totals. Both use the same column order (0 and 1 dates, 2 head of income, 3 to 5 amounts) and the
 * same mapping between the column 2 labels and the codes BI and CG.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;
using FarPoint.Win.Spread;
using System;
using System.Collections.Generic;
using System.Data.OleDb;
using ElvaTec;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        #region ScheduleVDA

        #region Methods

        public void GenerateScheduleVDA(ref ITR6JSon ITR6)
        {
            short i = default;

            // The schedule is built only when the grid has non-empty rows; otherwise
            // ITR6.ScheduleVDA is left as it was.
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleVDA = new ScheduleVDAJson();
                ITR6.ScheduleVDA.ScheduleVDADtls = new List<ScheduleVDAJson.ScheduleVDADtlsJson>();
                {
                    var withBlock = sprVDA_Sheet1;
                    // Rows 0 to NonEmptyRowCount minus one are read, so 3 non-empty rows gives
                    // rows 0, 1 and 2.
                    var loopTo = (short)(withBlock.NonEmptyRowCount - 1);
                    for (i = 0; i <= loopTo; i++)
                    {
                        var predefined = new ScheduleVDAJson.ScheduleVDADtlsJson();
                        // The cell text is parsed as a date and rewritten as yyyy-MM-dd, which
                        // Import reverses to dd/MM/yyyy.
                        predefined.DateofAcquisition = Conversions.ToDate(((Cell)withBlock.Cells[i, 0]).Text).ToString("yyyy-MM-dd");
                        predefined.DateofTransfer = Conversions.ToDate(((Cell)withBlock.Cells[i, 1]).Text).ToString("yyyy-MM-dd");
                        // The comparison is exact and case-sensitive. Any other label leaves
                        // HeadUndIncTaxed unset.
                        if (Operators.CompareString(withBlock.Cells[i, 2].Text, "BI : Business Income", false) == 0)
                        {
                            predefined.HeadUndIncTaxed = "BI";
                        }
                        else if (Operators.CompareString(withBlock.Cells[i, 2].Text, "CG : Capital Gain", false) == 0)
                        {
                            predefined.HeadUndIncTaxed = "CG";
                        }

                        // Val returns 0 for non-numeric text. Math.Round defaults to banker's
                        // rounding, so 2.5 becomes 2 and 3.5 becomes 4.
                        predefined.AcquisitionCost = (long)Math.Round(Conversion.Val(withBlock.Cells[i, 3].Value));
                        predefined.ConsidReceived = (long)Math.Round(Conversion.Val(withBlock.Cells[i, 4].Value));
                        predefined.IncomeFromVDA = (long)Math.Round(Conversion.Val(withBlock.Cells[i, 5].Value));
                        ITR6.ScheduleVDA.ScheduleVDADtls.Add(predefined);
                    }
                }

                ITR6.ScheduleVDA.TotIncBusiness = (long)Math.Round(Conversion.Val(txtTotalVDABP.Text));
                ITR6.ScheduleVDA.TotIncCapGain = (long)Math.Round(Conversion.Val(txtTotalVDACG.Text));
            }
        }

        private void ImportScheduleVDA(ref ITR6JSon ITR6)
        {
            short i = 0;

            if (!Information.IsNothing(ITR6.ScheduleVDA) && !Information.IsNothing(ITR6.ScheduleVDA.ScheduleVDADtls))
            {
                foreach (var ScheduleVDA in ITR6.ScheduleVDA.ScheduleVDADtls)
                {
                    // A row is added only when the index reaches RowCount. Existing rows are
                    // overwritten, and rows beyond the imported count keep their old contents.
                    if (i >= sprVDA_Sheet1.RowCount)
                    {
                        sprVDA_Sheet1.RowCount += 1;
                    }

                    // A date that fails IsDate leaves its cell unchanged rather than blanking it.
                    if (Information.IsDate(ScheduleVDA.DateofAcquisition))
                    {
                        sprVDA_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(ScheduleVDA.DateofAcquisition), "dd/MM/yyyy");
                    }

                    if (Information.IsDate(ScheduleVDA.DateofTransfer))
                    {
                        sprVDA_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(ScheduleVDA.DateofTransfer), "dd/MM/yyyy");
                    }

                    if (Operators.CompareString(ScheduleVDA.HeadUndIncTaxed, "BI", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[i, 2].Text = "BI : Business Income";
                    }
                    else if (Operators.CompareString(ScheduleVDA.HeadUndIncTaxed, "CG", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[i, 2].Text = "CG : Capital Gain";
                    }

                    sprVDA_Sheet1.Cells[i, 3].Value = ScheduleVDA.AcquisitionCost;
                    sprVDA_Sheet1.Cells[i, 4].Value = ScheduleVDA.ConsidReceived;
                    sprVDA_Sheet1.Cells[i, 5].Value = ScheduleVDA.IncomeFromVDA;
                    i += 1;
                }

                txtTotalVDABP.Text = Conversions.ToString(ITR6.ScheduleVDA.TotIncBusiness);
                txtTotalVDACG.Text = Conversions.ToString(ITR6.ScheduleVDA.TotIncCapGain);
            }

            // This runs whether or not any schedule was imported, with null sender and event
            // arguments.
            sprVDA_Change(null, null);
        }

        #endregion

        #endregion
    }
}
