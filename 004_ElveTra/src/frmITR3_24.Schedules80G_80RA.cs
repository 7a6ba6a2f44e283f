/*
 * Copies the deduction schedules for donations and health insurance from this form's grids and
 * text boxes into the ITR3 JSON object passed by reference. Four 80G grids, the 80RA grid and the
 * 80GGA grid are each mapped row by row into lists of donee objects. Each section's totals are
 * then read from its own total text boxes, while the 80D block is filled from text boxes alone. A
 * section is created only when its trigger holds, so a failed trigger leaves that property of ITR3
 * as it was. Every amount passes through Conversion.Val, Math.Round and a checked cast to long.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.Support.Extensions;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra
{
    public partial class frmITR3_24
    {
        /// <summary>
        /// Works on ITR3 in place and returns nothing, so the order of the blocks below decides
        /// nothing about each other: each section has its own trigger and writes only its own
        /// properties.
        /// </summary>
        private void GenerateSchedule80G_80RA(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // One row index serves all six grid loops; each for statement resets it to 0, so no
            // value carries over from one section to the next.
            int A;
            // The whole 80G schedule is built if any of the four total boxes is non-zero. The
            // first three use > 0 on the raw Val result, but the eligible total is rounded to a
            // long and compared with != 0. A negative eligible total such as -5 therefore triggers
            // it, while 0.4 rounds to 0 and does not. The | operators do not short-circuit, so all
            // four boxes are parsed every time, and an eligible value too large for a long throws
            // OverflowException here before anything is built.
            if ((Conversion.Val(txtTotalCashDonat80G.Text) > 0d | Conversion.Val(txtTotalOthDonat80G.Text) > 0d | Conversion.Val(txtTotalDonations.Text) > 0d) | checked((long)Math.Round(Conversion.Val(txtTotalElgDonation.Text))) != 0L)
            {
                // A new Schedule80G replaces any earlier one, so calling this again rebuilds the
                // schedule rather than adding to it.
                ITR3.Schedule80G = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GJSon();
                // Grid A is emitted as Don100Percent only when it has rows; otherwise that
                // sub-object stays unset, while the grand totals below are still written.
                if (spr80GA_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don100Percent = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GJSon.Don100PercentJson();
                    ITR3.Schedule80G.Don100Percent.DoneeWithPan = new List<BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson>();
                    // Rows 0 to NonEmptyRowCount-1 are read by position; with 3 filled rows,
                    // loopTo is 2 and rows 0, 1 and 2 are copied. The checked subtraction and
                    // increment throw on overflow instead of wrapping.
                    int loopTo = checked(spr80GA_Sheet1.NonEmptyRowCount - 1);
                    for (A = 0; A <= loopTo; A = checked(A + 1))
                    {
                        var tmpDonDtls = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();

                        // Column layout shared by grids A, B and C: 0 name, 1 address, 2 city, 3
                        // state, 4 PIN, 5 PAN, 6 cash, 7 other mode, 8 total donation, 9 eligible
                        // amount.
                        tmpDonDtls.DoneeWithPanName = Strings.Trim(spr80GA_Sheet1.Cells[A, 0].Text);
                        // The PAN is copied as the cell's display text, without trimming.
                        tmpDonDtls.DoneePAN = spr80GA_Sheet1.Cells[A, 5].Text;
                        tmpDonDtls.AddressDetail = new BriteRex.API21.ITR3_24MainJson.ITRJSon.AddressDetail80GJson();
                        tmpDonDtls.AddressDetail.AddrDetail = Strings.Trim(spr80GA_Sheet1.Cells[A, 1].Text);
                        tmpDonDtls.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GA_Sheet1.Cells[A, 2].Text);
                        // The state is stored as whatever code TPITRMod1.EncodeState returns for
                        // the state text shown in the cell.
                        tmpDonDtls.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GA_Sheet1.Cells[A, 3].Text);
                        // Conversion.Val reads the leading number and skips spaces, so a PIN
                        // entered as "560 001" becomes 560001, and text with no leading digits
                        // yields 0. The checked cast then throws OverflowException if the rounded
                        // value does not fit in a long.
                        tmpDonDtls.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[A, 4].Value)));
                        tmpDonDtls.DonationAmtCash = checked((long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[A, 6].Value)));
                        tmpDonDtls.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[A, 7].Value)));
                        // Math.Round uses banker's rounding by default, so 2500.5 becomes 2500
                        // while 2501.5 becomes 2502.
                        tmpDonDtls.DonationAmt = checked((long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[A, 8].Value)));
                        // Row amounts are copied as entered; this block does not compare cash plus
                        // other mode against the total, or the eligible amount against the
                        // donation.
                        tmpDonDtls.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(spr80GA_Sheet1.Cells[A, 9].Value)));

                        // Rows are added in grid order, so the order of the JSON list follows the
                        // row order on screen.
                        ITR3.Schedule80G.Don100Percent.DoneeWithPan.Add(tmpDonDtls);
                    }

                    // Section totals come from the A total text boxes, not from summing the rows
                    // just copied, so the JSON holds whatever those boxes show.
                    ITR3.Schedule80G.Don100Percent.TotDon100PercentCash = checked((long)Math.Round(Conversion.Val(txtCashDonationA.Text)));
                    ITR3.Schedule80G.Don100Percent.TotDon100PercentOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationA.Text)));
                    ITR3.Schedule80G.Don100Percent.TotDon100Percent = checked((long)Math.Round(Conversion.Val(txtAmtDonationA.Text)));
                    ITR3.Schedule80G.Don100Percent.TotEligibleDon100Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationA.Text)));
                }

                // Grid B fills Don50PercentNoApprReqd with the same column layout and the same
                // per-row conversions as grid A, and takes its totals from the B text boxes.
                if (spr80GB_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don50PercentNoApprReqd = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GJSon.Don50PercentNoApprReqdJson();
                    ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new List<BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson>();
                    int loopTo1 = checked(spr80GB_Sheet1.NonEmptyRowCount - 1);
                    for (A = 0; A <= loopTo1; A = checked(A + 1))
                    {
                        var tmpDonDtls = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();

                        tmpDonDtls.DoneeWithPanName = Strings.Trim(spr80GB_Sheet1.Cells[A, 0].Text);
                        tmpDonDtls.DoneePAN = spr80GB_Sheet1.Cells[A, 5].Text;
                        tmpDonDtls.AddressDetail = new BriteRex.API21.ITR3_24MainJson.ITRJSon.AddressDetail80GJson();
                        tmpDonDtls.AddressDetail.AddrDetail = Strings.Trim(spr80GB_Sheet1.Cells[A, 1].Text);
                        tmpDonDtls.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GB_Sheet1.Cells[A, 2].Text);
                        tmpDonDtls.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GB_Sheet1.Cells[A, 3].Text);
                        tmpDonDtls.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[A, 4].Value)));
                        tmpDonDtls.DonationAmtCash = checked((long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[A, 6].Value)));
                        tmpDonDtls.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[A, 7].Value)));
                        tmpDonDtls.DonationAmt = checked((long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[A, 8].Value)));
                        tmpDonDtls.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(spr80GB_Sheet1.Cells[A, 9].Value)));

                        ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(tmpDonDtls);
                    }

                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationB.Text)));
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationB.Text)));
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationB.Text)));
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationB.Text)));
                }

                // Grid C fills Don100PercentApprReqd with the same columns as A and B; here the
                // address cell is copied without Strings.Trim, while the name and city are
                // trimmed.
                if (spr80GC_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don100PercentApprReqd = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GJSon.Don100PercentApprReqdJson();
                    ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new List<BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson>();
                    int loopTo2 = checked(spr80GC_Sheet1.NonEmptyRowCount - 1);
                    for (A = 0; A <= loopTo2; A = checked(A + 1))
                    {
                        var tmpDonDtls = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();

                        tmpDonDtls.DoneeWithPanName = Strings.Trim(spr80GC_Sheet1.Cells[A, 0].Text);
                        tmpDonDtls.DoneePAN = spr80GC_Sheet1.Cells[A, 5].Text;
                        tmpDonDtls.AddressDetail = new BriteRex.API21.ITR3_24MainJson.ITRJSon.AddressDetail80GJson();
                        tmpDonDtls.AddressDetail.AddrDetail = spr80GC_Sheet1.Cells[A, 1].Text;
                        tmpDonDtls.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GC_Sheet1.Cells[A, 2].Text);
                        tmpDonDtls.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GC_Sheet1.Cells[A, 3].Text);
                        tmpDonDtls.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[A, 4].Value)));
                        tmpDonDtls.DonationAmtCash = checked((long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[A, 6].Value)));
                        tmpDonDtls.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[A, 7].Value)));
                        tmpDonDtls.DonationAmt = checked((long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[A, 8].Value)));
                        tmpDonDtls.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(spr80GC_Sheet1.Cells[A, 9].Value)));

                        ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(tmpDonDtls);
                    }

                    ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationC.Text)));
                    ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationC.Text)));
                    ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationC.Text)));
                    ITR3.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationC.Text)));
                }

                // Grid D fills Don50PercentApprReqd and has one extra column: the ARN sits at
                // column 6, which moves the four amounts to columns 7 through 10.
                if (spr80GD_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don50PercentApprReqd = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GJSon.Don50PercentApprReqdJson();
                    ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new List<BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson>();
                    int loopTo3 = checked(spr80GD_Sheet1.NonEmptyRowCount - 1);
                    for (A = 0; A <= loopTo3; A = checked(A + 1))
                    {
                        var tmpDonDtls = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();

                        tmpDonDtls.DoneeWithPanName = Strings.Trim(spr80GD_Sheet1.Cells[A, 0].Text);
                        tmpDonDtls.DoneePAN = spr80GD_Sheet1.Cells[A, 5].Text;
                        // ArnNbr is set only for grid D rows; donee objects from the other three
                        // 80G grids leave it at its default.
                        tmpDonDtls.ArnNbr = spr80GD_Sheet1.Cells[A, 6].Text;
                        tmpDonDtls.AddressDetail = new BriteRex.API21.ITR3_24MainJson.ITRJSon.AddressDetail80GJson();
                        tmpDonDtls.AddressDetail.AddrDetail = spr80GD_Sheet1.Cells[A, 1].Text;
                        tmpDonDtls.AddressDetail.CityOrTownOrDistrict = Strings.Trim(spr80GD_Sheet1.Cells[A, 2].Text);
                        tmpDonDtls.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GD_Sheet1.Cells[A, 3].Text);
                        tmpDonDtls.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[A, 4].Value)));
                        // With the ARN column inserted, cash is column 7, other mode 8, total 9
                        // and eligible 10. Copying row code from grids A to C without this shift
                        // would parse the ARN text as the cash amount.
                        tmpDonDtls.DonationAmtCash = checked((long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[A, 7].Value)));
                        tmpDonDtls.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[A, 8].Value)));
                        tmpDonDtls.DonationAmt = checked((long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[A, 9].Value)));
                        tmpDonDtls.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(spr80GD_Sheet1.Cells[A, 10].Value)));

                        ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(tmpDonDtls);
                    }

                    // The D totals are read from the four D text boxes, the same way as for
                    // sections A to C.
                    ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = checked((long)Math.Round(Conversion.Val(txtCashDonationd.Text)));
                    ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = checked((long)Math.Round(Conversion.Val(txtOthDonationD.Text)));
                    ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtAmtDonationD.Text)));
                    ITR3.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = checked((long)Math.Round(Conversion.Val(txtELgAmtDonationD.Text)));
                }

                // The four grand totals are written whenever the 80G schedule was created, even
                // when all four grids were empty, so the schedule can carry totals with no donee
                // lists.
                ITR3.Schedule80G.TotalDonationsUs80GCash = checked((long)Math.Round(Conversion.Val(txtTotalCashDonat80G.Text)));
                ITR3.Schedule80G.TotalDonationsUs80GOtherMode = checked((long)Math.Round(Conversion.Val(txtTotalOthDonat80G.Text)));
                ITR3.Schedule80G.TotalDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalDonations.Text)));
                ITR3.Schedule80G.TotalEligibleDonationsUs80G = checked((long)Math.Round(Conversion.Val(txtTotalElgDonation.Text)));
            }

            // Schedule80D is built only when the regime combo shows exactly "No". The comparison
            // is case-sensitive, so any other text, including a blank, leaves Schedule80D unset.
            if (Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
            {
                ITR3.Schedule80D = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80DJson();
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson();
                // Maps "Yes" to "Y" and "No" to "N"; every other text, blank included, falls
                // through to "S". Matching is case-sensitive, so "yes" also gives "S".
                if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
                }
                else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
                }
                else
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
                }

                // Each of the seven self-and-family amounts is read from its own text box; a blank
                // or non-numeric box gives 0 through Val.
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = checked((long)Math.Round(Conversion.Val(txtSelfAndFamily.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = checked((long)Math.Round(Conversion.Val(txtHealthInsPremSlfFam.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFam.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = checked((long)Math.Round(Conversion.Val(txtSelfAndFamilySeniorCitizen.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = checked((long)Math.Round(Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text)));
                // Same case-sensitive mapping for the parents' flag, except that the fallback code
                // is "P".
                if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
                }
                else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
                }
                else
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
                }

                // The seven parents' amounts mirror the self-and-family ones and are converted the
                // same way.
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = checked((long)Math.Round(Conversion.Val(txtParents.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParents.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpParents.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = checked((long)Math.Round(Conversion.Val(txtParentsSeniorCitizen.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = checked((long)Math.Round(Conversion.Val(txtMedicalExpParentsSrCtzn.Text)));
                // The eligible deduction is taken directly from its own text box rather than
                // worked out from the amounts above.
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = checked((long)Math.Round(Conversion.Val(txtEligibleAmountOfDedn.Text)));
            }

            // Schedule80RA does not depend on the 80G trigger: it is built whenever its grid has
            // rows and left as it was otherwise.
            if (spr80RA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80RA = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80RAJson();
                ITR3.Schedule80RA.DonationDtlsRsrchAssctn = new List<BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80RAJson.DonationDtlsRsrchAssctnJson>();
                int loopTo4 = checked(spr80RA_Sheet1.NonEmptyRowCount - 1);
                for (A = 0; A <= loopTo4; A = checked(A + 1))
                {
                    var tmpDonDtls = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80RAJson.DonationDtlsRsrchAssctnJson();

                    // No cell in this grid is trimmed, so the name, address and city keep any
                    // surrounding spaces. Columns: 0 name, 1 address, 2 city, 3 state, 4 PIN, 5
                    // PAN, 6 to 9 the four amounts.
                    tmpDonDtls.NameOfDonee = spr80RA_Sheet1.Cells[A, 0].Text;
                    tmpDonDtls.AddressDetail = new BriteRex.API21.ITR3_24MainJson.ITRJSon.AddressDetail80GJson();
                    tmpDonDtls.AddressDetail.AddrDetail = spr80RA_Sheet1.Cells[A, 1].Text;
                    tmpDonDtls.AddressDetail.CityOrTownOrDistrict = spr80RA_Sheet1.Cells[A, 2].Text;
                    tmpDonDtls.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80RA_Sheet1.Cells[A, 3].Text);
                    // This PIN is parsed from the cell's display text rather than its Value, so
                    // the result is whatever number Val reads from the start of the text as shown.
                    tmpDonDtls.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[A, 4].Text)));
                    tmpDonDtls.DoneePAN = spr80RA_Sheet1.Cells[A, 5].Text;
                    tmpDonDtls.DonationAmtCash = checked((long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[A, 6].Value)));
                    tmpDonDtls.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[A, 7].Value)));
                    tmpDonDtls.DonationAmt = checked((long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[A, 8].Value)));
                    tmpDonDtls.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(spr80RA_Sheet1.Cells[A, 9].Value)));

                    ITR3.Schedule80RA.DonationDtlsRsrchAssctn.Add(tmpDonDtls);
                }

                // The 80RA totals come from their own four text boxes, with txt8RADonation
                // supplying the overall donation total.
                ITR3.Schedule80RA.TotalDonationAmtCash80RA = checked((long)Math.Round(Conversion.Val(txt80RACash.Text)));
                ITR3.Schedule80RA.TotalDonationAmtOtherMode80RA = checked((long)Math.Round(Conversion.Val(txt80RAOthMode.Text)));
                ITR3.Schedule80RA.TotalDonationsUs80RA = checked((long)Math.Round(Conversion.Val(txt8RADonation.Text)));
                ITR3.Schedule80RA.TotalEligibleDonationAmt80RA = checked((long)Math.Round(Conversion.Val(txt80RAEligibleDon.Text)));
            }
            // Schedule80GGA follows the 80RA pattern: it is built only when its grid has rows,
            // with no link to the other sections.
            if (spr80GGA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80GGA = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GGAJson();
                ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new List<BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson>();
                int loopTo5 = checked(spr80GGA_Sheet1.NonEmptyRowCount - 1);
                for (A = 0; A <= loopTo5; A = checked(A + 1))
                {
                    var tmpDonDtls = new BriteRex.API21.ITR3_24MainJson.ITRJSon.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson();

                    // The clause comes from column 0, read from the cell's Value rather than its
                    // text. This shifts the other columns by one: 1 name, 2 address, 3 city, 4
                    // state, 5 PIN, 6 PAN, 7 to 10 amounts.
                    tmpDonDtls.RelevantClauseUndrDedClaimed = Conversions.ToString(spr80GGA_Sheet1.Cells[A, 0].Value);
                    tmpDonDtls.NameOfDonee = spr80GGA_Sheet1.Cells[A, 1].Text;
                    tmpDonDtls.AddressDetail = new BriteRex.API21.ITR3_24MainJson.ITRJSon.AddressDetail80GJson();
                    tmpDonDtls.AddressDetail.AddrDetail = spr80GGA_Sheet1.Cells[A, 2].Text;
                    tmpDonDtls.AddressDetail.CityOrTownOrDistrict = spr80GGA_Sheet1.Cells[A, 3].Text;
                    tmpDonDtls.AddressDetail.StateCode = TPITRMod1.EncodeState(spr80GGA_Sheet1.Cells[A, 4].Text);
                    // As in 80RA, the PIN here is parsed from the display text, and the checked
                    // cast throws if the rounded number does not fit in a long.
                    tmpDonDtls.AddressDetail.PinCode = checked((long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[A, 5].Text)));
                    tmpDonDtls.DoneePAN = spr80GGA_Sheet1.Cells[A, 6].Text;
                    tmpDonDtls.DonationAmtCash = checked((long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[A, 7].Value)));
                    tmpDonDtls.DonationAmtOtherMode = checked((long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[A, 8].Value)));
                    tmpDonDtls.DonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[A, 9].Value)));
                    tmpDonDtls.EligibleDonationAmt = checked((long)Math.Round(Conversion.Val(spr80GGA_Sheet1.Cells[A, 10].Value)));

                    ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(tmpDonDtls);
                }

                // The 80GGA totals are read from their own text boxes, not summed from the rows
                // copied above.
                ITR3.Schedule80GGA.TotalDonationAmtCash80GGA = checked((long)Math.Round(Conversion.Val(txt80GGACash.Text)));
                ITR3.Schedule80GGA.TotalDonationAmtOtherMode80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAOthMode.Text)));
                ITR3.Schedule80GGA.TotalDonationsUs80GGA = checked((long)Math.Round(Conversion.Val(txt80GGADonation.Text)));
                ITR3.Schedule80GGA.TotalEligibleDonationAmt80GGA = checked((long)Math.Round(Conversion.Val(txt80GGAEligibleDon.Text)));
            }
        }
    }
}
