/*
 * Copies deduction and exemption data from the form's spreadsheet grids and total text boxes onto
 * an ITR3 JSON object, which the caller passes by reference. Two methods split the work. The first
 * fills the disability schedules and the 80GGC donation schedule. The second fills the itemised
 * 80C schedule, the HRA exemption part of ScheduleS and four loan-interest schedules. Each section
 * is built only when its gate passes, either a non-empty grid or a positive total; when a gate
 * fails, that section on the passed object is left as it was, not cleared.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR3U_25
    {
        /// <summary>
        /// Read only by the HRA block below: when true, Section10_13A is not built. Nothing in this
        /// file sets it, so it holds whatever the rest of the form assigned, or false by default.
        /// </summary>
        private bool blnNewTaxRegime;

        /// <summary>
        /// Fills Schedule80DD, Schedule80U and Schedule80GGC on ITR3 from their three grids. Each
        /// one is rebuilt only when its grid reports at least one non-empty row.
        /// </summary>
        private void GenerateSchedule80DD_80U_80GGC(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            #region Schedule 80DD
            // The loops run over indices 0 to NonEmptyRowCount - 1, so a count of 3 visits rows 0,
            // 1 and 2.
            if (spr80DD_Sheet1.NonEmptyRowCount > 0)
            {
                // A fresh object replaces any Schedule80DD already on ITR3.
                ITR3.Schedule80DD = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80DDJson();
                // Every row writes into the one Schedule80DD object created above, so after the
                // loop its fields hold the last visited row's values. A date cell that fails
                // IsDate leaves Form10IAFilingDate as an earlier row set it, or unset if no
                // earlier row did.
                for (i = 0; i <= spr80DD_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    ITR3.Schedule80DD.NatureOfDisability = Conversions.ToString(this.spr80DD_Sheet1.Cells[i, 0].Value);
                    // Conversion.Val parses the leading numeric part and gives 0 for non-numeric
                    // text; "12,500" gives 12 because parsing stops at the comma. Math.Round then
                    // rounds to even, so 2.5 becomes 2 and 3.5 becomes 4, before the cast to long.
                    ITR3.Schedule80DD.DeductionAmount = (long)Math.Round(Conversion.Val(this.spr80DD_Sheet1.Cells[i, 1].Value));
                    ITR3.Schedule80DD.DependentType = Conversions.ToString(this.spr80DD_Sheet1.Cells[i, 2].Value);
                    ITR3.Schedule80DD.DependentPan = spr80DD_Sheet1.Cells[i, 3].Text.ToString();
                    ITR3.Schedule80DD.DependentAadhaar = this.spr80DD_Sheet1.Cells[i, 4].Text;
                    // IsDate guards ToDate, which throws on text it cannot parse. A parsed date is
                    // rewritten as yyyy-MM-dd whatever format the cell shows.
                    if (Information.IsDate(this.spr80DD_Sheet1.Cells[i, 5].Text))
                    {
                        ITR3.Schedule80DD.Form10IAFilingDate = Strings.Format(Conversions.ToDate(this.spr80DD_Sheet1.Cells[i, 5].Text), "yyyy-MM-dd");
                    }
                    ITR3.Schedule80DD.Form10IAAckNum = this.spr80DD_Sheet1.Cells[i, 6].Text;
                    ITR3.Schedule80DD.UDIDNum = this.spr80DD_Sheet1.Cells[i, 7].Text;
                    ITR3.Schedule80DD.TypeOfDisability = Conversions.ToString(this.spr80DD_Sheet1.Cells[i, 8].Value);
                    ITR3.Schedule80DD.FormAckNum11A = this.spr80DD_Sheet1.Cells[i, 9].Text;
                }
            }
            #endregion

            #region Schedule 80U
            // Same single-object pattern as Schedule80DD, so the last row read supplies the
            // values. This grid has no dependent type, PAN or Aadhaar columns, so the filing date
            // sits in column 2 and the later columns shift left.
            if (spr80U_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80U = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80UJson();
                for (i = 0; i <= spr80U_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    ITR3.Schedule80U.NatureOfDisability = Conversions.ToString(this.spr80U_Sheet1.Cells[i, 0].Value);
                    ITR3.Schedule80U.DeductionAmount = (long)Math.Round(Conversion.Val(this.spr80U_Sheet1.Cells[i, 1].Value));
                    if (Information.IsDate(this.spr80U_Sheet1.Cells[i, 2].Text))
                    {
                        ITR3.Schedule80U.Form10IAFilingDate = Strings.Format(Conversions.ToDate(this.spr80U_Sheet1.Cells[i, 2].Text), "yyyy-MM-dd");
                    }
                    ITR3.Schedule80U.Form10IAAckNum = this.spr80U_Sheet1.Cells[i, 3].Text;
                    ITR3.Schedule80U.UDIDNum = this.spr80U_Sheet1.Cells[i, 4].Text;
                    ITR3.Schedule80U.TypeOfDisability = Conversions.ToString(this.spr80U_Sheet1.Cells[i, 5].Value);
                    ITR3.Schedule80U.FormAckNum11A = this.spr80U_Sheet1.Cells[i, 6].Text;
                }
            }
            #endregion

            #region Schedule 80GGC
            // Unlike the two schedules above, 80GGC keeps one detail entry per grid row, in grid
            // order.
            if (spr80GGC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80GGC = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80GGCJson();
                ITR3.Schedule80GGC.Schedule80GGCDetails = new List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80GGCJson.Schedule80GGCDetailsJson>();
                BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80GGCJson.Schedule80GGCDetailsJson obj80GGCD = default;
                for (i = 0; i <= this.spr80GGC_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    // A new instance per row is needed; reusing one would add the same reference
                    // repeatedly, and every list entry would show the last row.
                    obj80GGCD = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80GGCJson.Schedule80GGCDetailsJson();
                    if (Information.IsDate(this.spr80GGC_Sheet1.Cells[i, 0].Text))
                    {
                        obj80GGCD.DonationDate = Strings.Format(Conversions.ToDate(this.spr80GGC_Sheet1.Cells[i, 0].Text), "yyyy-MM-dd");
                    }
                    // These amounts are parsed from the cell's displayed Text rather than its
                    // Value, so any display formatting such as group separators changes what Val
                    // reads.
                    obj80GGCD.DonationAmtCash = (long)Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[i, 1].Text));
                    obj80GGCD.DonationAmtOtherMode = (long)Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[i, 2].Text));
                    obj80GGCD.DonationAmt = (long)Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[i, 3].Text));
                    obj80GGCD.EligibleDonationAmt = (long)Math.Round(Conversion.Val(this.spr80GGC_Sheet1.Cells[i, 4].Text));
                    obj80GGCD.TransactionRefNum = this.spr80GGC_Sheet1.Cells[i, 5].Text.ToString();
                    obj80GGCD.IFSCCode = this.spr80GGC_Sheet1.Cells[i, 6].Text;
                    ITR3.Schedule80GGC.Schedule80GGCDetails.Add(obj80GGCD);
                }
                // Totals come from the text boxes as shown, not from summing the detail rows, so
                // they agree with the rows only as far as the form keeps those boxes in step.
                ITR3.Schedule80GGC.TotalDonationAmtCash80GGC = (long)Math.Round(Conversion.Val(txt80GGCCash.Text));
                ITR3.Schedule80GGC.TotalDonationAmtOtherMode80GGC = (long)Math.Round(Conversion.Val(txt80GGCOther.Text));
                ITR3.Schedule80GGC.TotalDonationsUs80GGC = (long)Math.Round(Conversion.Val(txt80GGCTotal.Text));
                ITR3.Schedule80GGC.TotalEligibleDonationAmt80GGC = (long)Math.Round(Conversion.Val(this.txt80GGCeligibleamt.Text));

            }
            #endregion
        }
        /// <summary>
        /// Fills Schedule80C, Section10_13A of ScheduleS, and the 80E, 80EE, 80EEA and 80EEB
        /// schedules. Apart from the HRA block, each section is gated on its total text box being
        /// above zero, not on its grid having rows.
        /// </summary>
        private void GenerateHRA_80C_80DIns_80E(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            #region Schedule 80C
            // A positive total with an empty grid still creates the schedule, with an empty detail
            // list. A zero, negative or non-numeric total skips the section even when the grid has
            // rows.
            if (Conversion.Val(txtTot80C.Text) > 0)
            {
                ITR3.Schedule80C = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80CJson();
                ITR3.Schedule80C.Schedule80CDtls = new List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80CJson.Schedule80CDtlsJson>();
                BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80CJson.Schedule80CDtlsJson obj80CD = default;
                for (i = 0; i <= spr80CDetails_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    obj80CD = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80CJson.Schedule80CDtlsJson();
                    obj80CD.Amount = (long)Math.Round(Conversion.Val(this.spr80CDetails_Sheet1.Cells[i, 0].Value));
                    obj80CD.IdentificationNo = Strings.Trim(this.spr80CDetails_Sheet1.Cells[i, 1].Text);
                    ITR3.Schedule80C.Schedule80CDtls.Add(obj80CD);
                }
                // The stored total is the text box value, not the sum of the Amount entries added
                // above.
                ITR3.Schedule80C.TotalAmt = (long)Math.Round(Conversion.Val(txtTot80C.Text));
            }
            #endregion

            #region Schedule - 10,13A:
            // ScheduleS is not created here, so it must already be set on ITR3 before this call,
            // or the assignment below throws NullReferenceException. The block needs
            // blnNewTaxRegime false and a non-empty cell in row 0, column 1.
            if (blnNewTaxRegime == false && this.sprHRACalculation_Sheet1.Cells[0, 1].Text != "")
            {
                ITR3.ScheduleS.Section10_13A = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.ScheduleSJson.Section10_13AJSon();
                ITR3.ScheduleS.Section10_13A.Placeofwork = Conversions.ToString(this.sprHRACalculation_Sheet1.Cells[0, 1].Value);
                // The HRA grid is read down column 1 by fixed row index: rows 0 to 3 and 6 to 8
                // are exported, and rows 4 and 5 are skipped. Inserting or moving a row in that
                // grid shifts which value lands in each field.
                ITR3.ScheduleS.Section10_13A.ActlHRARecv = (long)Math.Round(Conversion.Val(this.sprHRACalculation_Sheet1.Cells[1, 1].Value));
                ITR3.ScheduleS.Section10_13A.ActlRentPaid = (long)Math.Round(Conversion.Val(this.sprHRACalculation_Sheet1.Cells[2, 1].Value));
                ITR3.ScheduleS.Section10_13A.DtlsSalUsSec171 = (long)Math.Round(Conversion.Val(this.sprHRACalculation_Sheet1.Cells[3, 1].Value));
                ITR3.ScheduleS.Section10_13A.ActlRentPaid10Per = (long)Math.Round(Conversion.Val(this.sprHRACalculation_Sheet1.Cells[6, 1].Value));
                ITR3.ScheduleS.Section10_13A.Sal40Or50Per = (long)Math.Round(Conversion.Val(this.sprHRACalculation_Sheet1.Cells[7, 1].Value));
                ITR3.ScheduleS.Section10_13A.EligbleExmpAllwncUs13A = (long)Math.Round(Conversion.Val(this.sprHRACalculation_Sheet1.Cells[8, 1].Value));
            }
            #endregion

            #region Schedule 80E
            // Same gate-on-total pattern as 80C. Each grid row becomes one detail entry: column 0
            // is the lender type, columns 1 and 2 are trimmed name and reference text, column 3 is
            // the loan date and columns 4 to 6 are amounts.
            if (Conversion.Val(txtTot80E.Text) > 0)
            {
                ITR3.Schedule80E = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EJson();
                ITR3.Schedule80E.Schedule80EDtls = new List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EJson.Schedule80EDtlsJson>();
                BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EJson.Schedule80EDtlsJson obj80ED = default;
                for (i = 0; i <= sprInt80E_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    obj80ED = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EJson.Schedule80EDtlsJson();
                    obj80ED.LoanTknFrom = Conversions.ToString(this.sprInt80E_Sheet1.Cells[i, 0].Value);
                    obj80ED.BankOrInstnName = Strings.Trim(this.sprInt80E_Sheet1.Cells[i, 1].Text);
                    obj80ED.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(this.sprInt80E_Sheet1.Cells[i, 2].Text);
                    // A cell that is not a date leaves DateofLoan at the new object's default
                    // instead of failing the export.
                    if (Information.IsDate(this.sprInt80E_Sheet1.Cells[i, 3].Text))
                    {
                        obj80ED.DateofLoan = Strings.Format(Conversions.ToDate(this.sprInt80E_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }
                    obj80ED.TotalLoanAmt = (long)Math.Round(Conversion.Val(this.sprInt80E_Sheet1.Cells[i, 4].Value));
                    obj80ED.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(this.sprInt80E_Sheet1.Cells[i, 5].Value));
                    obj80ED.Interest80E = (long)Math.Round(Conversion.Val(this.sprInt80E_Sheet1.Cells[i, 6].Value));
                    ITR3.Schedule80E.Schedule80EDtls.Add(obj80ED);
                }
                ITR3.Schedule80E.TotalInterest80E = (long)Math.Round(Conversion.Val(txtTot80E.Text));
            }
            #endregion

            #region 80EE
            // Mirrors the 80E block column for column; only the detail type and the interest field
            // name differ. A change to the shared column layout has to be applied to each of the
            // four loan blocks.
            if (Conversion.Val(txtTot80EE.Text) > 0)
            {
                ITR3.Schedule80EE = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEJson();
                ITR3.Schedule80EE.Schedule80EEDtls = new List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEJson.Schedule80EEDtlsJson>();
                BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEJson.Schedule80EEDtlsJson obj80EED = default;
                for (i = 0; i <= sprInt80EE_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    obj80EED = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEJson.Schedule80EEDtlsJson();
                    obj80EED.LoanTknFrom = Conversions.ToString(this.sprInt80EE_Sheet1.Cells[i, 0].Value);
                    obj80EED.BankOrInstnName = Strings.Trim(this.sprInt80EE_Sheet1.Cells[i, 1].Text);
                    obj80EED.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(this.sprInt80EE_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(this.sprInt80EE_Sheet1.Cells[i, 3].Text))
                    {
                        obj80EED.DateofLoan = Strings.Format(Conversions.ToDate(this.sprInt80EE_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }
                    obj80EED.TotalLoanAmt = (long)Math.Round(Conversion.Val(this.sprInt80EE_Sheet1.Cells[i, 4].Value));
                    obj80EED.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(this.sprInt80EE_Sheet1.Cells[i, 5].Value));
                    obj80EED.Interest80EE = (long)Math.Round(Conversion.Val(this.sprInt80EE_Sheet1.Cells[i, 6].Value));
                    ITR3.Schedule80EE.Schedule80EEDtls.Add(obj80EED);
                }
                // As with 80E, the total is read from its own text box rather than added up from
                // the detail rows.
                ITR3.Schedule80EE.TotalInterest80EE = (long)Math.Round(Conversion.Val(txtTot80EE.Text));
            }
            #endregion
            #region 80EEA
            // The whole schedule, including the stamp duty value, is written only when the
            // interest total is positive. An empty stamp value box then gives 0 through Val.
            if (Conversion.Val(txtTot80EEA.Text) > 0)
            {
                ITR3.Schedule80EEA = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEAJson();
                ITR3.Schedule80EEA.PropStmpDtyVal = (long)Math.Round(Conversion.Val(txt80EEAStampValue.Text));
                ITR3.Schedule80EEA.Schedule80EEADtls = new List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEAJson.Schedule80EEADtlsJson>();
                BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEAJson.Schedule80EEADtlsJson obj80EEAD = default;
                for (i = 0; i <= sprInt80EEA_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    obj80EEAD = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEAJson.Schedule80EEADtlsJson();
                    obj80EEAD.LoanTknFrom = Conversions.ToString(this.sprInt80EEA_Sheet1.Cells[i, 0].Value);
                    obj80EEAD.BankOrInstnName = Strings.Trim(this.sprInt80EEA_Sheet1.Cells[i, 1].Text);
                    obj80EEAD.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(this.sprInt80EEA_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(this.sprInt80EEA_Sheet1.Cells[i, 3].Text))
                    {
                        obj80EEAD.DateofLoan = Strings.Format(Conversions.ToDate(this.sprInt80EEA_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }
                    obj80EEAD.TotalLoanAmt = (long)Math.Round(Conversion.Val(this.sprInt80EEA_Sheet1.Cells[i, 4].Value));
                    obj80EEAD.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(this.sprInt80EEA_Sheet1.Cells[i, 5].Value));
                    obj80EEAD.Interest80EEA = (long)Math.Round(Conversion.Val(this.sprInt80EEA_Sheet1.Cells[i, 6].Value));
                    ITR3.Schedule80EEA.Schedule80EEADtls.Add(obj80EEAD);
                }
                ITR3.Schedule80EEA.TotalInterest80EEA = (long)Math.Round(Conversion.Val(txtTot80EEA.Text));
            }
            #endregion
            #region Schedule 80EEB
            // Same layout as the other loan grids plus column 7, the vehicle registration number,
            // which is copied as shown without trimming.
            if (Conversion.Val(txtTot80EEB.Text) > 0)
            {
                ITR3.Schedule80EEB = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEBJson();
                ITR3.Schedule80EEB.Schedule80EEBDtls = new List<BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEBJson.Schedule80EEBDtlsJson>();
                BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEBJson.Schedule80EEBDtlsJson obj80EEBD = default;
                for (i = 0; i <= sprInt80EEB_Sheet1.NonEmptyRowCount - 1; i++)
                {
                    obj80EEBD = new BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEBJson.Schedule80EEBDtlsJson();
                    obj80EEBD.LoanTknFrom = Conversions.ToString(this.sprInt80EEB_Sheet1.Cells[i, 0].Value);
                    obj80EEBD.BankOrInstnName = Strings.Trim(this.sprInt80EEB_Sheet1.Cells[i, 1].Text);
                    obj80EEBD.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(this.sprInt80EEB_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(this.sprInt80EEB_Sheet1.Cells[i, 3].Text))
                    {
                        obj80EEBD.DateofLoan = Strings.Format(Conversions.ToDate(this.sprInt80EEB_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }
                    obj80EEBD.TotalLoanAmt = (long)Math.Round(Conversion.Val(this.sprInt80EEB_Sheet1.Cells[i, 4].Value));
                    obj80EEBD.LoanOutstndngAmt = (long)Math.Round(Conversion.Val(this.sprInt80EEB_Sheet1.Cells[i, 5].Value));
                    obj80EEBD.Interest80EEB = (long)Math.Round(Conversion.Val(this.sprInt80EEB_Sheet1.Cells[i, 6].Value));
                    obj80EEBD.VehicleRegNo = this.sprInt80EEB_Sheet1.Cells[i, 7].Text;
                    ITR3.Schedule80EEB.Schedule80EEBDtls.Add(obj80EEBD);
                }
                // Total interest again comes from the text box, so it can differ from the sum of
                // Interest80EEB across the rows.
                ITR3.Schedule80EEB.TotalInterest80EEB = (long)Math.Round(Conversion.Val(txtTot80EEB.Text));
            }
            #endregion
        }
    }
}
