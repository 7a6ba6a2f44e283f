/*
 * Copies a deserialized ITR-7 return object into the controls of the form, filling the income
 * computation sections (PartB_TI, PartB_TI2, PartB_TI3) and then the tax, payment, refund and bank
 * sections of PartB_TTI. The single method reads the object top to bottom and writes each value
 * into a text box, combo box, masked date box or spreadsheet grid, so a later assignment that
 * targets the same control replaces an earlier one. It shares form state with the rest of the
 * partial class: the row counter i, the flag blnDoNotRoundChallan, and the current text of
 * cbo22provisionFlag, which decides whether PartB_TI3 is imported at all. Optional sections that
 * are tested for null are skipped when absent, and their controls keep whatever they held before
 * the call.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Serialization;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System.Data.Common;
using Microsoft.Office.Interop.Word;
using System.Net.Mail;
using FarPoint.Win.Spread.CellType;
using System.Runtime.InteropServices.Expando;
using FarPoint.Win.Spread;
using static BriteRex.API21.ITR7U_25MainJson;
using ElvaTec;


namespace ElveTra
{
	public partial class frmITR7U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Fills the form from ITR7, which is passed by ref but only read here. Set
        /// cbo22provisionFlag before calling, because the PartB_TI3 block tests its current text.
        /// PartB_TTI and its ComputationOfTaxLiability, TaxPayableOnTI, TaxPaid.TaxesPaid and
        /// Refund members are read without null checks, so the object must carry them. If any of
        /// them is null, a NullReferenceException ends the import part-way, with the earlier
        /// controls already filled.
        /// </summary>
        void ImportScheduleBTI_BTII(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            // The flag is raised before any control is filled and is not cleared in this method,
            // so it stays true after the import, including while sprSchER_Change runs further
            // down.
            blnDoNotRoundChallan = true;

            //BTI - Start 
            if (!Information.IsNothing(ITR7.PartB_TI))
            {
                // PartB_TI is present, so its values are copied. The nested VoluntaryContributions
                // object is optional and null-checked. TIDeductions, TIAdditions,
                // ExemptionUs11_13Dtl, ProfBusGain, CapGain and IncFromOS are dereferenced
                // directly and must be non-null whenever PartB_TI is.
                txtVolContribution.Text = Conversions.ToString(ITR7.PartB_TI.VcCorpusSec11);
                if (!Information.IsNothing(ITR7.PartB_TI.VoluntaryContributions))
                {
                    // When VoluntaryContributions is null, these three boxes keep their previous
                    // text rather than being cleared.
                    txtVoluntryCorpus.Text = Conversions.ToString(ITR7.PartB_TI.VoluntaryContributions.TotIncFromVC);
                    txtCorpusDonationUS80G.Text = Conversions.ToString(ITR7.PartB_TI.VoluntaryContributions.CorpusDonationUS80G);
                    txtCorpusOtherThan80G.Text = Conversions.ToString(ITR7.PartB_TI.VoluntaryContributions.CorpusOtherThan80G);
                }

                txtPreYrAggrIncome.Text = Conversions.ToString(ITR7.PartB_TI.AggregateIncomeUs1112);
                txtApprovalNo.Text = Conversions.ToString(ITR7.PartB_TI.AmtForCharitableUs111Number);
                // Only a value that IsDate accepts is converted and written in dd/MM/yyyy form
                // with two-digit day and month. A value IsDate rejects, including null, leaves
                // mskApprovalDate unchanged.
                if (Information.IsDate(ITR7.PartB_TI.AmtForCharitableUs111Date))
                    mskApprovalDate.Text = Conversions.ToDate(ITR7.PartB_TI.AmtForCharitableUs111Date).ToString("dd/MM/yyyy");
              
                // The grid change handler is called directly with null sender and null event args.
                // It runs after the approval fields are filled and before the deductions, so
                // anything it reads from those fields sees the imported values, and on this path
                // it must not dereference its arguments.
                sprSchER_Change(null, null);

                txtAmtApplied.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtAppliedtForCharitablePurpose);
                txtRepaymentOfLoan.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtAppForCharitablePurposeRepayment);
                txtAmtAppliedSpecifiedMode.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtAppliedSpecifiedMode);
                // CompareString with TextCompare false is a case-sensitive ordinal match and
                // treats null as an empty string. Only exactly "Y" gives Yes; "y", null or any
                // other value gives No.
                if (Operators.CompareString(ITR7.PartB_TI.TIDeductions.ExercisedBfDueDateFlag, "Y", false) == 0)
                    cboYesno.Text = "Yes";
                else
                    cboYesno.Text = "No";
                // Same date rule as the approval date: mskDate9A changes only when
                // DateOfFurnishing parses as a date.
                if (Information.IsDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishing))
                    mskDate9A.Text = Conversions.ToDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishing).ToString("dd/MM/yyyy");
                txtAmtAccumulatedAmtTotal.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtAccumulatedForCharitable);
                txtAmtAccumulated112.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.AmtFulfilledUs11_2);
                // Same exact "Y" match as the 9A flag above, applied to the Form 10 flag.
                if (Operators.CompareString(ITR7.PartB_TI.TIDeductions.IsForm10Furnished, "Y", false) == 0)
                    cbofrm10.Text = "Yes";
                else
                    cbofrm10.Text = "No";
                // The Form 10 date is written only when it parses; otherwise mskfrm10Date keeps
                // its earlier text.
                if (Information.IsDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishingForm10))
                    mskfrm10Date.Text = Conversions.ToDate(ITR7.PartB_TI.TIDeductions.DateOfFurnishingForm10).ToString("dd/MM/yyyy");
                txtTotalDed.Text = Conversions.ToString(ITR7.PartB_TI.TIDeductions.TotalDeductions);

                // The additions are shown as delivered. txtTotalAddition gets TotalAdditions from
                // the JSON, and no sum of the boxes above it is computed here.
                txtIncomeChargeable11B.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.IncChargeableUs115BBI);
                txtIncomeExemptionUs11.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.ExemptionUs11_13Dtl.AnonymousDonationVC);
                txtIncomeChargeableUs12.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.IncChargeableUs12_2);
                txtAmtDsllwblUs111RWS40AIA.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40AIA);
                txtAmtExemption11D2017.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.AmtDsllwblUs111RWS40A3);
                txtIncExp3BUS80G.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.IncExp3BUS80G);
                txtIncExp1BUS80G.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.IncExp1BUS80G);
                txtExmpnotallowIT.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.AnyOthrIncome);
                txtTotalAddition.Text = Conversions.ToString(ITR7.PartB_TI.TIAdditions.TotalAdditions);

                // TotalTI and the later capital gain and income totals are copied straight from
                // the JSON rather than added up from the per-rate boxes filled next to them.
                txt7Total.Text = Conversions.ToString(ITR7.PartB_TI.TotalTI);
                txtHPIncome.Text = Conversions.ToString(ITR7.PartB_TI.IncomeFromHP);
                txtProfitGains.Text = Conversions.ToString(ITR7.PartB_TI.ProfBusGain.ProfGainNoSpecBus);
                txtTISTCG15Per.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm15Per);
                txtTISTCGApp.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTermAppRate);
                txtTISTCG30Per.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTerm30Per);
                txtTISTCGDTAA.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA);
                txtTILTCG10Per.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.LongTerm.LongTerm10Per);
                txtTILTCG20Per.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.LongTerm.LongTerm20Per);
                txtTILTCGDTAA.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA);
                // txtTotalCapGain is also written from PartB_TI2 further down. When both parts
                // exist, the PartB_TI2 value is the one that remains.
                txtTotalCapGain.Text = Conversions.ToString(ITR7.PartB_TI.CapGain.TotalCapGains);

                txtIncomFromOtherSources.Text = Conversions.ToString(ITR7.PartB_TI.IncFromOS.TotIncFromOS);
                txtGrossIncome.Text = Conversions.ToString(ITR7.PartB_TI.TotIncNotPart7And11Abv);
                txtIncChargbleTotal.Text = Conversions.ToString(ITR7.PartB_TI.GrossIncome);
                txtCurrentYearLoss.Text = Conversions.ToString(ITR7.PartB_TI.CurrentYearLoss);
                txtGrossTotalIncome.Text = Conversions.ToString(ITR7.PartB_TI.TotalIncome);
                txtSpecialRateIncome.Text = Conversions.ToString(ITR7.PartB_TI.IncChargeableTaxSplRates);

                txtAnonymousDonations.Text = Conversions.ToString(ITR7.PartB_TI.DonationsUs115BBC);
                txtIncCharge115BBI.Text = Conversions.ToString(ITR7.PartB_TI.IncChargUs115BBIIncld13);
                txtSpecialRateIncome.Text = Conversions.ToString(ITR7.PartB_TI.IncChargeableTaxSplRates);
                txtAggregateBTI17.Text = Conversions.ToString(ITR7.PartB_TI.AggIncothSpecInc115BBI);
            }
            //BTI - End 

            //BTII - Start 
            if (!Information.IsNothing(ITR7.PartB_TI2))
            {
                // PartB_TI2 is present. The exemption totals go to text boxes, and the individual
                // exemptions are listed in two grids.
                txtExmpIncomeUS1021.Text = Conversions.ToString(ITR7.PartB_TI2.TotExemptionUs10_21to29);

                // i is a field shared with the rest of the form, not a local. It is reset before
                // each grid is filled and is left holding the last count when the method ends.
                i = 0;
                // Setting RowCount to 0 first discards every row from an earlier import. The grid
                // is then rebuilt with 11 empty rows, more than the seven exemptions that can be
                // listed below.
                sprExmpIncomeUS1021_Sheet1.RowCount = 0;
                sprExmpIncomeUS1021_Sheet1.RowCount = 11;
                // Each exemption gets a row only when Conversion.Val of it is above zero, so zero,
                // negative and non-numeric values are skipped, and the filled rows are packed from
                // row 0 with no gaps. For example, if only ExemptionUs10_23B and ExemptionUs10_29A
                // are positive, row 0 holds 23B, row 1 holds 29A, and rows 2 to 10 stay empty.
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23A) > 0.0)
                {
                    // Column 0 holds the JSON property name as the row label, and column 1 holds
                    // the parsed number as a double, so a value such as "1500.50" is stored as
                    // 1500.5.
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23A";
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23A);
                    // checked makes an overflow of i throw OverflowException instead of wrapping.
                    // With at most seven increments per grid, it cannot get near that limit here.
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23AAA) > 0.0)
                {
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23AAA";
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23AAA);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23B) > 0.0)
                {
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23B";
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23B);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23EC) > 0.0)
                {
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23EC";
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23EC);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23ED) > 0.0)
                {
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23ED";
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23ED);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23EE) > 0.0)
                {
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23EE";
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23EE);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_29A) > 0.0)
                {
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 0].Value = "ExemptionUs10_29A";
                    sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_29A);
                    checked { i++; }
                }

                i = 0;
                sprExmptIncomeUS1023C_Sheet1.RowCount = 0;
                // The grid is cleared and rebuilt with 10 rows, one for each of the ten exemptions
                // tested below, so it has no spare row when all of them are positive.
                sprExmptIncomeUS1023C_Sheet1.RowCount = 10;
                txtExmptIncomeUS1023C.Text = Conversions.ToString(ITR7.PartB_TI2.TotExemptionUs10_23Cto10_47);
                // Same above-zero rule and packing as the first grid. i was restarted at 0, so
                // this grid also starts at row 0.
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiab) > 0.0)
                {
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiab";
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiab);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiac) > 0.0)
                {
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiac";
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiac);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiad) > 0.0)
                {
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiad";
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiad);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiae) > 0.0)
                {
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23Ciiiae";
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23Ciiiae);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23D) > 0.0)
                {
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23D";
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23D);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23DA) > 0.0)
                {
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23DA";
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23DA);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23FB) > 0.0)
                {
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_23FB";
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_23FB);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_24) > 0.0)
                {
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_24";
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_24);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_46) > 0.0)
                {
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_46";
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_46);
                    checked { i++; }
                }
                if (Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_47) > 0.0)
                {
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 0].Value = "ExemptionUs10_47";
                    sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value = Conversion.Val(ITR7.PartB_TI2.ExemptionUs10_47);
                    checked { i++; }
                }
                txtIncChagbleUS113.Text = Conversions.ToString(ITR7.PartB_TI2.IncomeChargeable11_3);
                txtIncChrgbleUS13A.Text = Conversions.ToString(ITR7.PartB_TI2.ExemptionUs13_A);
                txtIncChrgbleUS13B.Text = Conversions.ToString(ITR7.PartB_TI2.ExemptionUs13_B);

                // PartB_TI2's ProfBusGain, CapGain with its ShortTerm and LongTerm parts, and
                // IncFromOS are read without null checks and must exist whenever PartB_TI2 does.
                txtt2VoluntaryContributions.Text = Conversions.ToString(ITR7.PartB_TI2.VoluntaryContributions);
                txtBt2IncomeFromHP.Text = Conversions.ToString(ITR7.PartB_TI2.IncomeFromHP);
                txtt2ProfBusGain.Text = Conversions.ToString(ITR7.PartB_TI2.ProfBusGain.ProfGainNoSpecBus);
                txtT2STCG15Per.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm15Per);
                txtT2STCG30Per.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTerm30Per);
                txtT2STCGApp.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermAppRate);
                txtT2STCGDTAA.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.ShortTermSplRateDTAA);
                txtT2STCG.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.ShortTerm.TotalShortTerm);
                txtT2LTCG10Per.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.LongTerm.LongTerm10Per);
                txtT2LTCG20Per.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.LongTerm.LongTerm20Per);
                txtT2LTCGDTAA.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.LongTerm.LongTermSplRateDTAA);
                txtT2LTCG.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.LongTerm.TotalLongTerm);
                // Replaces the txtTotalCapGain text set from PartB_TI above, since both parts
                // target the same box.
                txtTotalCapGain.Text = Conversions.ToString(ITR7.PartB_TI2.CapGain.TotalCapGains);

                txtT2OS.Text = Conversions.ToString(ITR7.PartB_TI2.IncFromOS.TotIncFromOS);
                txtt2TotIncNotPart7And11Abv.Text = Conversions.ToString(ITR7.PartB_TI2.TotIncNotPart7And11Abv);
                txtt2GrossIncome.Text = Conversions.ToString(ITR7.PartB_TI2.GrossIncome);
                txtt2CurrentYearLoss.Text = Conversions.ToString(ITR7.PartB_TI2.CurrentYearLoss);
                txtt2GrossTotalIncome.Text = Conversions.ToString(ITR7.PartB_TI2.GrossTotalIncome);
                txtt2IncChargeableTaxSplRates.Text = Conversions.ToString(ITR7.PartB_TI2.IncChargeableTaxSplRates);
                // The agriculture or other income used for rate purposes and the aggregate income
                // are shown as given; no rate calculation happens in this method.
                txtNetAgriculturalIncome.Text = Conversions.ToString(ITR7.PartB_TI2.NetAgricultureIncomeOrOtherIncomeForRate);
                txtt2AggregateIncome.Text = Conversions.ToString(ITR7.PartB_TI2.AggregateIncome);
                txtt2IncChrgbleMaxMarginalRates.Text = Conversions.ToString(ITR7.PartB_TI2.IncChrgbleMaxMarginalRates);

            }

            // PartB_TI3 is imported only if it exists and the provision combo currently reads
            // exactly "Yes", with case counting. With "No", an empty combo or "yes", these boxes
            // keep their prior text even when the JSON has the data. This method does not set the
            // combo, so it must already hold its value.
            if (!Information.IsNothing(ITR7.PartB_TI3) && Operators.CompareString(cbo22provisionFlag.Text, "Yes", false) == 0)
            {
                // Every PartB_TI3 value goes through Conversion.Val before ToString, so the boxes
                // always get plain numbers: non-numeric text becomes "0", and a value like
                // "250abc" becomes "250". ComputationIncChargeable and its ExpDisallowed,
                // Additions, IncNotForming and CapGain children are dereferenced without checks.
                txtPartB31.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.TotIncPrevYr));
                txtPartB32.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.TotExpIncur));
                txtPartB33i.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpCorpusStandingCredit));
                txtPartB33ii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpLoanBorrow));
                txtPartB33iii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.DeprRespAsset));
                txtPartB33iv.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.ExpFormContri));
                txtPartB33v.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.CapExp));
                txtPartB33vi.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubClauseiaSec40));
                txtPartB33vii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3Sec40A));
                txtPartB33viii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AmtDisallSubSec3ASec40A));
                txtPartB33ix.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.AnyOthDisall));
                // TotExpDisall is copied from the JSON, not summed from the nine disallowance
                // boxes above it; TotAdditions below follows the same rule.
                txttotalPartB33x.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.ExpDisallowed.TotExpDisall));

                txtPartB34i.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec115BBI));
                txtPartB34ii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExemptNotAvail));
                txtPartB34iii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncChargSec122));
                txtPartB34iv.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl3B));
                txtPartB34v.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.IncExpl1B));
                // AnyOthrIncome goes to txtIncTaxAct, not to a box in the txtPartB34 series used
                // for the other additions.
                txtIncTaxAct.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.AnyOthrIncome));
                txttotalPartB34vi.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.Additions.TotAdditions));
               
                txtPartB35.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec114));
                txtSumPartB36.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.SumTotal));

                txtPartB37i.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncFromHP));
                txtPartB37ii.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.ProfitGainsBP));
                txtT3STCG15Per.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm15Per));
                txtT3STCG30Per.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTerm30Per));
                txtT3STCGApp.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermAppRate));
                txtT3STCGDTAA.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.ShortTermSplRateDTAA));
                // The short-term and long-term totals, and the combined total after them, are
                // taken as given alongside their per-rate components.
                txtPartB37iiia.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTerm.TotalShortTerm));
                txtT3LTCG10Per.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm10Per));
                txtT3LTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTerm20Per));
                txtT3LTCGDTAA.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.LongTermSplRateDTAA));
                txtPartB37iiib.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.LongTerm.TotalLongTerm));
                txtPartB37iiic.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.ShortTermLongTermTotal));
                txtPartB37iiid.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.CapGains30Per115BBH));
                txtPartB37iiie.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.CapGain.TotalCapGains));
                txtPartB37iv.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.IncOS));
                txtPartB37v.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncNotForming.Total));
                txtPartB38.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.LossCurYrToBeSetOff));
                // The loss to be set off and the total income are copied from the JSON without
                // checking them against the rows above.
                txtPartB39.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.TotalInc));

                txtPartB310.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncIncludedChargRateSpec));
                txtPartB311.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.AnonymousDonation));
                txtPartB312.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncChargSec115BBI));
                txtPartB313.Text = Conversions.ToString(Conversion.Val(ITR7.PartB_TI3.ComputationIncChargeable.IncChagrgSec13));
            }

            //BTII - End

            //BTTI - Start 

            txtNormalRateTax.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates);
            // The tax computation from PartB_TTI, starting with the normal-rate tax line above,
            // has no guard on PartB_TTI, ComputationOfTaxLiability or TaxPayableOnTI, unlike
            // PartB_TI and PartB_TI2. It therefore runs on every call and needs all three to be
            // non-null.
            txtSplRateTax.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates);
            txtTaxOnAnonymousDonations.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.DonationUs115BC);
            txtTaxIncChargUs115BBI.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxIncChargUs115BBI);
            txtTaxOnMaxMarginalRate.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtMarginalRate);
            txtRebate.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgricultureInc);
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc);
            txtSurcharge25.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI);
            txtSurcharge.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.SurchargeOnTaxPayable);
            txtTotSurcharge.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge);
            txtEduCess.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.EducationCess);
            txtGrossTaxLiability.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability);

            // TaxRelief is optional. When it is absent, the three relief boxes keep their earlier
            // text instead of being set to zero.
            if (!Information.IsNothing(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief))
            {
                txtRelief90.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90);
                txtRelief91.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91);
                txtTotalRelief.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief);
            }

            // IntrstPay is optional in the same way. When present, the 234A, 234B, 234C and 234F
            // amounts and their total are copied as given.
            if (!Information.IsNothing(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay))
            {
                txtInt234A.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A);
                txtInt234B.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B);
                txtInt234C.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C);
                txtInt234F.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F);
                txtTotalInterest.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay);
            }

            txtNetTaxLiability.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability);
            txtAggregateLiability.Text = Conversions.ToString(ITR7.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability);
            // TaxPaid.TaxesPaid is read unguarded, as is Refund two lines further down.
            txtAdvTaxPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax);
            txtTDSPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TDS);
            txtTCSPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TCS);
            txtSATaxPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax);
            txtTotalTaxesPaid.Text = Conversions.ToString(ITR7.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid);
            txtRefund.Text = Conversions.ToString(ITR7.PartB_TTI.Refund.RefundDue);
            txtNetTaxPyblOn115TDInc.Text = Conversions.ToString(ITR7.PartB_TTI.Refund.NetTaxPyblOn115TDInc);

            //Bank
            if (!Information.IsNothing(ITR7.PartB_TTI.Refund.BankAccountDtls))
            {
                // IIf returns Object, hence the ToString. It maps an exact "Y" to Yes and anything
                // else, including null, to No. Both arms are constants, so IIf evaluating both of
                // them has no side effect here.
                cboBankFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "Y", false) == 0, "Yes", "No"));
                if (!Information.IsNothing(ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
                {
                    // Domestic accounts are written to sprSchBA from row 0. The grid is not
                    // cleared first, so rows beyond the last imported account keep whatever they
                    // held.
                    i = 0;
                    foreach (var item in ITR7.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                    {
                        // Before row i is written, the grid grows by one row whenever i reaches
                        // its last row, so a blank row always stays below the data. With 3 rows
                        // and 3 accounts, i = 0 and 1 fit; at i = 2 the test 2 >= 2 adds a fourth
                        // row, leaving row 3 empty.
                        if (i >= checked(sprSchBA_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView spreadsheetView = sprSchBA_Sheet1;
                            spreadsheetView.RowCount = checked(spreadsheetView.RowCount + 1);
                        }

                        sprSchBA_Sheet1.Cells[i, 0].Text = item.IFSCCode;
                        sprSchBA_Sheet1.Cells[i, 1].Text = item.BankName;
                        sprSchBA_Sheet1.Cells[i, 2].Text = item.BankAccountNo;
                        // AccountType and UseForRefund are assigned through Value rather than
                        // Text, so each cell receives the object exactly as it comes from the JSON
                        // item.
                        sprSchBA_Sheet1.Cells[i, 3].Value = item.AccountType;
                        sprSchBA_Sheet1.Cells[i, 4].Value = item.UseForRefund;
                        checked { i++; }
                    }
                }
                if (!Information.IsNothing(ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
                {
                    // Foreign accounts follow the same fill-and-grow pattern in sprBankForeign,
                    // with i restarted at 0 and four text columns: SWIFT code, bank name, country
                    // code and IBAN.
                    i = 0;
                    foreach (var item in ITR7.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                    {
                        if (i >= checked(sprBankForeign_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView spreadsheetView = sprBankForeign_Sheet1;
                            spreadsheetView.RowCount = checked(spreadsheetView.RowCount + 1);
                        }

                        sprBankForeign_Sheet1.Cells[i, 0].Text = item.SWIFTCode;
                        sprBankForeign_Sheet1.Cells[i, 1].Text = item.BankName;
                        sprBankForeign_Sheet1.Cells[i, 2].Text = item.CountryCode;
                        sprBankForeign_Sheet1.Cells[i, 3].Text = item.IBAN;
                        checked { i++; }
                    }
                }
            }
            // This line sits outside the bank check. AssetOutsideIndiaFlg is mapped the same way,
            // exact "Y" to Yes and anything else to No, and PartB_TTI must be non-null for the
            // method to reach it.
            cboYNOutsideIndia.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(ITR7.PartB_TTI.AssetOutsideIndiaFlg, "Y", false) == 0, "Yes", "No"));

            //BTTI - End 
        }
    }
}
