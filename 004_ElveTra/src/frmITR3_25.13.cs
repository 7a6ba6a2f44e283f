/*
 * Copies the deduction entries on the form into the ITR3 return object passed by reference. It
 * builds the 80G donation schedule, the 80D health schedule, and the 80RA and 80GGA donation
 * schedules. Each schedule or sub-list is created only when its own gate holds: nonzero 80G
 * totals, the new-regime combo reading exactly "No", a positive premium box, or a spread sheet
 * with non-empty rows. When a gate fails, the matching property is not assigned and keeps whatever
 * the caller's object already held. Row data comes from FarPoint spread sheets read from row 0
 * upward, while summary totals come from separate text boxes rather than being summed from those
 * rows. Every amount goes through Conversion.Val, Math.Round and Convert.ToInt64, so non-numeric
 * text becomes 0 and fractions become whole numbers.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Serialization;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Microsoft.Win32;
using BriteRex.API21;
using OpenQA.Selenium;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// The ITR3 object is filled in place, so the caller sees the attached schedules after
        /// return. The four top-level sections do not depend on each other. 80RA and 80GGA are
        /// filled even when the 80G gate fails or the regime combo is not "No", and 80D is filled
        /// regardless of any donation sheet.
        /// </summary>
        private void GenerateSchedule80G_80RA(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // One loop counter is shared by every row loop below. Each loop starts it again at 0,
            // so no value carries from one section to the next.
            int i;

            // This is the gate for the whole 80G schedule. The plain | operator evaluates all four
            // tests without short-circuiting. The first three need a strictly positive amount,
            // while the eligible total passes when it rounds to anything but zero, negatives
            // included. For example, an eligible entry of 0.4 rounds to 0 and cannot open the gate
            // alone, while -3 can. Conversion.Val reads only the leading number, so "1,500" counts
            // as 1 and blank text counts as 0.
            if (Conversion.Val(this.txtTotalCashDonat80G.Text) > 0 | Conversion.Val(this.txtTotalOthDonat80G.Text) > 0 | Conversion.Val(this.txtTotalDonations.Text) > 0 | Math.Round(Conversion.Val(this.txtTotalElgDonation.Text)) != 0L)
            {
                // A fresh schedule object replaces any 80G schedule already on ITR3. Only the
                // categories filled below, plus the four overall totals, end up on it.
                ITR3.Schedule80G = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon();

                // Category A is attached only when its sheet reports non-empty rows. Otherwise
                // Don100Percent stays unset on the new schedule while the other categories and the
                // overall totals are still written.
                if (this.spr80GA_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don100Percent = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.Don100PercentJson();
                    ITR3.Schedule80G.Don100Percent.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson>();
                    // The loop bound is inclusive. With NonEmptyRowCount of 3, num is 2 and rows
                    // 0, 1 and 2 are read, all counted from the top of the sheet.
                    int num = this.spr80GA_Sheet1.NonEmptyRowCount - 1;

                    for (i = 0; i <= num; i++)
                    {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson refObj0 = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();
                        // Sheets A, B and C share one column layout: 0 name, 1 address, 2 city, 3
                        // state, 4 PIN, 5 PAN, 6 cash, 7 other mode, 8 total donation, 9 eligible
                        // amount. In this sheet the name, address and city are trimmed, but the
                        // PAN is copied exactly as typed.
                        refObj0.DoneeWithPanName = Strings.Trim(this.spr80GA_Sheet1.Cells[i, 0].Text);
                        refObj0.DoneePAN = this.spr80GA_Sheet1.Cells[i, 5].Text;
                        refObj0.AddressDetail = new BriteRex.API21.ITR3_25MainJson.ITRJSon.AddressDetail80GJson();
                        refObj0.AddressDetail.AddrDetail = Strings.Trim(this.spr80GA_Sheet1.Cells[i, 1].Text);
                        refObj0.AddressDetail.CityOrTownOrDistrict = Strings.Trim(this.spr80GA_Sheet1.Cells[i, 2].Text);
                        // The state cell's display text is passed to TPITRMod1.EncodeState, and
                        // its return value is stored as the state code.
                        refObj0.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GA_Sheet1.Cells[i, 3].Text);
                        // Numeric cells are read through Value rather than Text. Math.Round uses
                        // round-half-to-even, so 1250.5 becomes 1250 while 1251.5 becomes 1252. A
                        // value outside the Int64 range makes Convert.ToInt64 throw
                        // OverflowException, which ends the whole method.
                        refObj0.AddressDetail.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GA_Sheet1.Cells[i, 4].Value)));
                        refObj0.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GA_Sheet1.Cells[i, 6].Value)));
                        refObj0.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GA_Sheet1.Cells[i, 7].Value)));
                        // The per-row total and the eligible amount are taken from their own cells
                        // as entered. They are not derived here from the cash and other-mode
                        // columns.
                        refObj0.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GA_Sheet1.Cells[i, 8].Value)));
                        refObj0.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GA_Sheet1.Cells[i, 9].Value)));

                        // Rows are appended in sheet order, so the output list keeps the order the
                        // user entered.
                        ITR3.Schedule80G.Don100Percent.DoneeWithPan.Add(refObj0);
                    }

                    // Category totals come from the form's text boxes, not from summing the rows
                    // just read. Whatever those boxes show is written even if it differs from the
                    // row values.
                    ITR3.Schedule80G.Don100Percent.TotDon100PercentCash = Convert.ToInt64(Math.Round(Conversion.Val(this.txtCashDonationA.Text)));
                    ITR3.Schedule80G.Don100Percent.TotDon100PercentOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOthDonationA.Text)));
                    ITR3.Schedule80G.Don100Percent.TotDon100Percent = Convert.ToInt64(Math.Round(Conversion.Val(this.txtAmtDonationA.Text)));
                    ITR3.Schedule80G.Don100Percent.TotEligibleDon100Percent = Convert.ToInt64(Math.Round(Conversion.Val(this.txtELgAmtDonationA.Text)));
                }

                // Category B uses the same column layout and conversions as A. Only the target
                // property and the four total boxes differ.
                if (this.spr80GB_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don50PercentNoApprReqd = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.Don50PercentNoApprReqdJson();
                    ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson>();
                    int num = this.spr80GB_Sheet1.NonEmptyRowCount - 1;

                    for (i = 0; i <= num; i++)
                    {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson refObj0 = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();
                        // Name, address and city are trimmed here too, matching sheet A.
                        refObj0.DoneeWithPanName = Strings.Trim(this.spr80GB_Sheet1.Cells[i, 0].Text);
                        refObj0.DoneePAN = this.spr80GB_Sheet1.Cells[i, 5].Text;
                        refObj0.AddressDetail = new BriteRex.API21.ITR3_25MainJson.ITRJSon.AddressDetail80GJson();
                        refObj0.AddressDetail.AddrDetail = Strings.Trim(this.spr80GB_Sheet1.Cells[i, 1].Text);
                        refObj0.AddressDetail.CityOrTownOrDistrict = Strings.Trim(this.spr80GB_Sheet1.Cells[i, 2].Text);
                        refObj0.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GB_Sheet1.Cells[i, 3].Text);
                        refObj0.AddressDetail.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GB_Sheet1.Cells[i, 4].Value)));
                        refObj0.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GB_Sheet1.Cells[i, 6].Value)));
                        refObj0.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GB_Sheet1.Cells[i, 7].Value)));
                        refObj0.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GB_Sheet1.Cells[i, 8].Value)));
                        refObj0.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GB_Sheet1.Cells[i, 9].Value)));

                        ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Add(refObj0);
                    }

                    // These are the category B totals, taken from the B text boxes in the same
                    // cash, other-mode, total, eligible order as for A.
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash = Convert.ToInt64(Math.Round(Conversion.Val(this.txtCashDonationB.Text)));
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOthDonationB.Text)));
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd = Convert.ToInt64(Math.Round(Conversion.Val(this.txtAmtDonationB.Text)));
                    ITR3.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent = Convert.ToInt64(Math.Round(Conversion.Val(this.txtELgAmtDonationB.Text)));
                }

                // Category C follows the same pattern with sheet C and the C total boxes.
                if (this.spr80GC_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don100PercentApprReqd = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.Don100PercentApprReqdJson();
                    ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson>();
                    int num = this.spr80GC_Sheet1.NonEmptyRowCount - 1;

                    for (i = 0; i <= num; i++)
                    {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson refObj0 = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();
                        refObj0.DoneeWithPanName = Strings.Trim(this.spr80GC_Sheet1.Cells[i, 0].Text);
                        refObj0.DoneePAN = this.spr80GC_Sheet1.Cells[i, 5].Text;
                        refObj0.AddressDetail = new BriteRex.API21.ITR3_25MainJson.ITRJSon.AddressDetail80GJson();
                        // In this sheet the address is copied without Strings.Trim, unlike sheets
                        // A and B, so any leading or trailing spaces in the cell reach the output.
                        // City and name are still trimmed.
                        refObj0.AddressDetail.AddrDetail = this.spr80GC_Sheet1.Cells[i, 1].Text;
                        refObj0.AddressDetail.CityOrTownOrDistrict = Strings.Trim(this.spr80GC_Sheet1.Cells[i, 2].Text);
                        refObj0.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GC_Sheet1.Cells[i, 3].Text);
                        refObj0.AddressDetail.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GC_Sheet1.Cells[i, 4].Value)));
                        refObj0.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GC_Sheet1.Cells[i, 6].Value)));
                        refObj0.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GC_Sheet1.Cells[i, 7].Value)));
                        refObj0.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GC_Sheet1.Cells[i, 8].Value)));
                        refObj0.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GC_Sheet1.Cells[i, 9].Value)));

                        ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Add(refObj0);
                    }

                    // These are the category C totals from the C text boxes, written only when
                    // sheet C had rows.
                    ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash = Convert.ToInt64(Math.Round(Conversion.Val(this.txtCashDonationC.Text)));
                    ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOthDonationC.Text)));
                    ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd = Convert.ToInt64(Math.Round(Conversion.Val(this.txtAmtDonationC.Text)));
                    ITR3.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd = Convert.ToInt64(Math.Round(Conversion.Val(this.txtELgAmtDonationC.Text)));
                }

                // Category D adds a column. Cell 6 is written to ArnNbr, which moves the four
                // amounts one column to the right, to columns 7 through 10.
                if (this.spr80GD_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR3.Schedule80G.Don50PercentApprReqd = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.Don50PercentApprReqdJson();
                    ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson>();
                    int num = this.spr80GD_Sheet1.NonEmptyRowCount - 1;

                    for (i = 0; i <= num; i++)
                    {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson refObj0 = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GJSon.DoneeWithPanJson();
                        refObj0.DoneeWithPanName = Strings.Trim(this.spr80GD_Sheet1.Cells[i, 0].Text);
                        refObj0.DoneePAN = this.spr80GD_Sheet1.Cells[i, 5].Text;
                        // ArnNbr is copied as raw display text, without trimming.
                        refObj0.ArnNbr = this.spr80GD_Sheet1.Cells[i, 6].Text;
                        refObj0.AddressDetail = new BriteRex.API21.ITR3_25MainJson.ITRJSon.AddressDetail80GJson();
                        // As in sheet C, the address is taken untrimmed while the city and name
                        // are trimmed.
                        refObj0.AddressDetail.AddrDetail = this.spr80GD_Sheet1.Cells[i, 1].Text;
                        refObj0.AddressDetail.CityOrTownOrDistrict = Strings.Trim(this.spr80GD_Sheet1.Cells[i, 2].Text);
                        refObj0.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GD_Sheet1.Cells[i, 3].Text);
                        refObj0.AddressDetail.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GD_Sheet1.Cells[i, 4].Value)));
                        refObj0.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GD_Sheet1.Cells[i, 7].Value)));
                        refObj0.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GD_Sheet1.Cells[i, 8].Value)));
                        refObj0.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GD_Sheet1.Cells[i, 9].Value)));
                        // The eligible amount comes from column 10 here, not column 9 as in sheets
                        // A to C.
                        refObj0.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GD_Sheet1.Cells[i, 10].Value)));

                        ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Add(refObj0);
                    }

                    // These are the category D totals. The cash total is read from
                    // txtCashDonationd, whose final letter is lower case, unlike the other D
                    // boxes.
                    ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash = Convert.ToInt64(Math.Round(Conversion.Val(this.txtCashDonationd.Text)));
                    ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(this.txtOthDonationD.Text)));
                    ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd = Convert.ToInt64(Math.Round(Conversion.Val(this.txtAmtDonationD.Text)));
                    ITR3.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd = Convert.ToInt64(Math.Round(Conversion.Val(this.txtELgAmtDonationD.Text)));
                }

                // The overall 80G totals are written after the categories, from the same four
                // boxes tested in the gate. Rounding happens only here, so a cash entry of 0.3
                // passes the gate yet is written as 0.
                ITR3.Schedule80G.TotalDonationsUs80GCash = Convert.ToInt64(Math.Round(Conversion.Val(this.txtTotalCashDonat80G.Text)));
                ITR3.Schedule80G.TotalDonationsUs80GOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(this.txtTotalOthDonat80G.Text)));
                ITR3.Schedule80G.TotalDonationsUs80G = Convert.ToInt64(Math.Round(Conversion.Val(this.txtTotalDonations.Text)));
                ITR3.Schedule80G.TotalEligibleDonationsUs80G = Convert.ToInt64(Math.Round(Conversion.Val(this.txtTotalElgDonation.Text)));
            }

            //Schedule 80D
            if (Operators.CompareString(this.cboNewTaxRegime.Text, "No", false) == 0)
            {
                // This runs only when the regime combo text equals "No" exactly. The comparison is
                // binary, so "no", "NO" or blank skip the whole 80D schedule and leave whatever
                // Schedule80D the caller had. When it does run, a new schedule replaces any
                // previous one.
                ITR3.Schedule80D = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson();
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson();

                // The combo text maps to a one-letter flag: "Yes" gives "Y", "No" gives "N", and
                // any other text, including an empty combo, gives "S". The match is
                // case-sensitive.
                if (Operators.CompareString(this.cboSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "Y";
                }
                else if (Operators.CompareString(this.cboSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "N";
                }
                else
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag = "S";
                }

                // The self-and-family amounts are copied one to one from their text boxes and
                // rounded to whole numbers. No limits or sums are applied here.
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily = Convert.ToInt64(Math.Round(Conversion.Val(this.txtSelfAndFamily.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam = Convert.ToInt64(Math.Round(Conversion.Val(this.txtHealthInsPremSlfFam.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam = Convert.ToInt64(Math.Round(Conversion.Val(this.txtPrevHlthChckUpSlfFam.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen = Convert.ToInt64(Math.Round(Conversion.Val(this.txtSelfAndFamilySeniorCitizen.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(this.txtPrevHlthChckUpSlfFamSrCtzn.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(this.txtMedicalExpSlfFamSrCtzn.Text)));

                // Parents use the same Yes/No mapping, but the fallback letter for any other text
                // is "P" instead of "S".
                if (Operators.CompareString(this.cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "Y";
                }
                else if (Operators.CompareString(this.cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "N";
                }
                else
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag = "P";
                }

                // The parents' amounts are copied the same way, each box going to its matching
                // property.
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents = Convert.ToInt64(Math.Round(Conversion.Val(this.txtParents.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents = Convert.ToInt64(Math.Round(Conversion.Val(this.txtHlthInsPremParents.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents = Convert.ToInt64(Math.Round(Conversion.Val(this.txtPrevHlthChckUpParents.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen = Convert.ToInt64(Math.Round(Conversion.Val(this.txtParentsSeniorCitizen.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(this.txtPrevHlthChckUpParentsSrCtzn.Text)));
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn = Convert.ToInt64(Math.Round(Conversion.Val(this.txtMedicalExpParentsSrCtzn.Text)));
                // The eligible deduction is stored as entered in its text box. It is not worked
                // out here from the amounts above.
                ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn = Convert.ToInt64(Math.Round(Conversion.Val(this.txtEligibleAmountOfDedn.Text)));

                // The self-and-family insurance detail block is built only when its premium box is
                // positive. The list and its total depend on that box, not on the sheet. If the
                // sheet has no rows, num is -1, the loop is skipped, and an empty list is written
                // with the premium as TotalPayments.
                if (Conversion.Val(this.txtHealthInsPremSlfFam.Text) > 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DSelfFamHIDtlsJson();

                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();

                    // The sheet is referenced without "this.", which reaches the same form field.
                    int num = spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= num; i++)
                    {
                        // Each policy row has three columns: 0 insurer name, 1 policy number, 2
                        // amount. Both text columns are stored untrimmed.
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson refObj0 = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        refObj0.InsurerName = spr80DHealthIns1a_Sheet1.Cells[i, 0].Text;
                        refObj0.PolicyNo = spr80DHealthIns1a_Sheet1.Cells[i, 1].Text;
                        // The insurance amount is read from the cell's Text, while the donation
                        // sheets read Value. Conversion.Val stops at the first non-numeric
                        // character, so a display text of "2,000" would become 2.
                        refObj0.HealthInsAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[i, 2].Text)));
                        ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls.Add(refObj0);
                    }

                    // TotalPayments repeats the premium box, the same value used for the gate,
                    // rather than the sum of the listed policies.
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments = Convert.ToInt64(Math.Round(Conversion.Val(this.txtHealthInsPremSlfFam.Text)));
                }

                // This block does the same for senior-citizen self-and-family policies, gated by
                // its own premium box and read from sheet 1b.
                if (Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text) > 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DSelfFamSrCtznHIDtlsJson();

                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();

                    int num = spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= num; i++)
                    {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson refObj0 = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        refObj0.InsurerName = spr80DHealthIns1b_Sheet1.Cells[i, 0].Text;
                        refObj0.PolicyNo = spr80DHealthIns1b_Sheet1.Cells[i, 1].Text;
                        refObj0.HealthInsAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[i, 2].Text)));
                        ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls.Add(refObj0);
                    }

                    // The total for this block again mirrors its gate box,
                    // txtHlthInsPremSlfFamSrCtzn.
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments = Convert.ToInt64(Math.Round(Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text)));
                }

                // This block covers parents' policies, gated by the parents' premium box and read
                // from sheet 2a.
                if (Conversion.Val(this.txtHlthInsPremParents.Text) > 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DParentsHIDtlsJson();
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();

                    int num = spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= num; i++)
                    {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson refObj0 = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        refObj0.InsurerName = spr80DHealthIns2a_Sheet1.Cells[i, 0].Text;
                        refObj0.PolicyNo = spr80DHealthIns2a_Sheet1.Cells[i, 1].Text;
                        refObj0.HealthInsAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[i, 2].Text)));
                        ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls.Add(refObj0);
                    }

                    // The parents' TotalPayments is taken from the same box that opened this
                    // block.
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments = Convert.ToInt64(Math.Round(Conversion.Val(this.txtHlthInsPremParents.Text)));
                }

                // This block covers senior-citizen parents' policies, gated by their premium box
                // and read from sheet 2b. All four blocks can be present at once.
                if (Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text) > 0)
                {
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sec80DParentsSrCtznHIDtlsJson();
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson>();

                    int num = spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= num; i++)
                    {
                        BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson refObj0 = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson.Sch80DInsDtlsJson();
                        refObj0.InsurerName = spr80DHealthIns2b_Sheet1.Cells[i, 0].Text;
                        refObj0.PolicyNo = spr80DHealthIns2b_Sheet1.Cells[i, 1].Text;
                        refObj0.HealthInsAmt = Convert.ToInt64(Math.Round(Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[i, 2].Text)));
                        ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls.Add(refObj0);
                    }

                    // The total for the senior-citizen parents' block comes from its gate box.
                    ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments = Convert.ToInt64(Math.Round(Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text)));
                }
            }

            // The 80RA schedule is built whenever its sheet has rows, regardless of the regime
            // combo or the 80G totals. When the sheet is empty, Schedule80RA is not touched. No
            // text column in this sheet is trimmed.
            if (this.spr80RA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80RA = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80RAJson();
                ITR3.Schedule80RA.DonationDtlsRsrchAssctn = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80RAJson.DonationDtlsRsrchAssctnJson>();
                int num = this.spr80RA_Sheet1.NonEmptyRowCount - 1;

                for (i = 0; i <= num; i++)
                {
                    BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80RAJson.DonationDtlsRsrchAssctnJson refObj0 = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80RAJson.DonationDtlsRsrchAssctnJson();
                    // The column layout is: 0 donee name, 1 address, 2 city, 3 state, 4 PIN, 5
                    // PAN, 6 cash, 7 other mode, 8 total, 9 eligible. The layout matches sheets A
                    // to C, but the text is copied untrimmed.
                    refObj0.NameOfDonee = this.spr80RA_Sheet1.Cells[i, 0].Text;
                    refObj0.AddressDetail = new BriteRex.API21.ITR3_25MainJson.ITRJSon.AddressDetail80GJson();
                    refObj0.AddressDetail.AddrDetail = this.spr80RA_Sheet1.Cells[i, 1].Text;
                    refObj0.AddressDetail.CityOrTownOrDistrict = this.spr80RA_Sheet1.Cells[i, 2].Text;
                    refObj0.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80RA_Sheet1.Cells[i, 3].Text);
                    // The PIN is read from the cell's Text here, while the donation sheets above
                    // read it from Value. The amounts below still use Value.
                    refObj0.AddressDetail.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80RA_Sheet1.Cells[i, 4].Text)));
                    refObj0.DoneePAN = this.spr80RA_Sheet1.Cells[i, 5].Text;
                    refObj0.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80RA_Sheet1.Cells[i, 6].Value)));
                    refObj0.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80RA_Sheet1.Cells[i, 7].Value)));
                    refObj0.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80RA_Sheet1.Cells[i, 8].Value)));
                    refObj0.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80RA_Sheet1.Cells[i, 9].Value)));

                    // Rows are added in sheet order, one entry per non-empty row counted from the
                    // top.
                    ITR3.Schedule80RA.DonationDtlsRsrchAssctn.Add(refObj0);
                }

                // The 80RA totals are taken from their text boxes, not summed from the rows. The
                // total-donation box is named txt8RADonation.
                ITR3.Schedule80RA.TotalDonationAmtCash80RA = Convert.ToInt64(Math.Round(Conversion.Val(this.txt80RACash.Text)));
                ITR3.Schedule80RA.TotalDonationAmtOtherMode80RA = Convert.ToInt64(Math.Round(Conversion.Val(this.txt80RAOthMode.Text)));
                ITR3.Schedule80RA.TotalDonationsUs80RA = Convert.ToInt64(Math.Round(Conversion.Val(this.txt8RADonation.Text)));
                ITR3.Schedule80RA.TotalEligibleDonationAmt80RA = Convert.ToInt64(Math.Round(Conversion.Val(this.txt80RAEligibleDon.Text)));
            }
            // The 80GGA schedule follows the 80RA pattern, gated only by its own sheet having
            // rows. It has one extra leading column.
            if (this.spr80GGA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR3.Schedule80GGA = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GGAJson();
                ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev = new System.Collections.Generic.List<BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson>();
                int num = this.spr80GGA_Sheet1.NonEmptyRowCount - 1;

                for (i = 0; i <= num; i++)
                {
                    BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson refObj0 = new BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule80GGAJson.DonationDtlsSciRsrchRuralDevJson();
                    // Column 0 holds the clause under which the deduction is claimed. It is
                    // converted from the cell's Value with Conversions.ToString rather than read
                    // from Text. Every other column is one position to the right of the 80RA
                    // layout.
                    refObj0.RelevantClauseUndrDedClaimed = Conversions.ToString(this.spr80GGA_Sheet1.Cells[i, 0].Value);
                    refObj0.NameOfDonee = this.spr80GGA_Sheet1.Cells[i, 1].Text;
                    refObj0.AddressDetail = new BriteRex.API21.ITR3_25MainJson.ITRJSon.AddressDetail80GJson();
                    refObj0.AddressDetail.AddrDetail = this.spr80GGA_Sheet1.Cells[i, 2].Text;
                    refObj0.AddressDetail.CityOrTownOrDistrict = this.spr80GGA_Sheet1.Cells[i, 3].Text;
                    refObj0.AddressDetail.StateCode = TPITRMod1.EncodeState(this.spr80GGA_Sheet1.Cells[i, 4].Text);
                    // The PIN is read from Text in column 5, and the PAN follows in column 6.
                    refObj0.AddressDetail.PinCode = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GGA_Sheet1.Cells[i, 5].Text)));
                    refObj0.DoneePAN = this.spr80GGA_Sheet1.Cells[i, 6].Text;
                    refObj0.DonationAmtCash = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GGA_Sheet1.Cells[i, 7].Value)));
                    refObj0.DonationAmtOtherMode = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GGA_Sheet1.Cells[i, 8].Value)));
                    refObj0.DonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GGA_Sheet1.Cells[i, 9].Value)));
                    // The eligible amount is in column 10, after cash, other mode and total in
                    // columns 7 to 9.
                    refObj0.EligibleDonationAmt = Convert.ToInt64(Math.Round(Conversion.Val(this.spr80GGA_Sheet1.Cells[i, 10].Value)));

                    ITR3.Schedule80GGA.DonationDtlsSciRsrchRuralDev.Add(refObj0);
                }

                // The 80GGA totals are taken from their four text boxes, following the same
                // pattern as every other schedule in this method.
                ITR3.Schedule80GGA.TotalDonationAmtCash80GGA = Convert.ToInt64(Math.Round(Conversion.Val(this.txt80GGACash.Text)));
                ITR3.Schedule80GGA.TotalDonationAmtOtherMode80GGA = Convert.ToInt64(Math.Round(Conversion.Val(this.txt80GGAOthMode.Text)));
                ITR3.Schedule80GGA.TotalDonationsUs80GGA = Convert.ToInt64(Math.Round(Conversion.Val(this.txt80GGADonation.Text)));
                ITR3.Schedule80GGA.TotalEligibleDonationAmt80GGA = Convert.ToInt64(Math.Round(Conversion.Val(this.txt80GGAEligibleDon.Text)));
            }
        }
    }
}
