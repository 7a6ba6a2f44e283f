/*
 * Copies the short-term capital gain schedule of an ITR-7 JSON object into the form's spreadsheet
 * sheets, text boxes and detail DataTables. Each land or building sale gets its own column in
 * sprSTCGLand, starting at column 4, and the sheet grows as needed. That sale's exemption and
 * buyer lists go to dtSTCG_LandDed and dtSTCG_Land, linked by a 1-based sale number in Col1 and by
 * the Tag of the matching button cell in Description. All other sections fill the fixed column 4
 * of sprSTCG, DTAA entries fill sprSTCG4 one row each, and the totals go to three text boxes.
 * Every detail row is stamped with TPITRMod1.intAssesseeNo, TPITRMod1.strAY and "ITR-7", so those
 * must be set before this runs.
 */
using System.ComponentModel;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR7_24 : Form
    {

        // Methods
        private void ImportSTCG(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            // Zero-based index of the current land sale; its sheet column is always this value
            // plus 4.
            short intDtlsCtr2 = 0;
            // When the land and building section is absent, no land columns or land detail rows
            // are written at all.
            if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.SaleofLandBuild))
            {
                foreach (var Tmp in ITR7.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                {
                    // Adds one column when the target column does not yet exist, then reapplies
                    // the land column widths. For example, with ColumnCount 5 the first sale uses
                    // column 4, and the second sale, needing column 5, raises ColumnCount to 6.
                    if (checked(intDtlsCtr2 + 4) >= this.sprSTCGLand_Sheet1.ColumnCount)
                    {
                        this.sprSTCGLand_Sheet1.ColumnCount = checked(this.sprSTCGLand_Sheet1.ColumnCount + 1);
                        TPITRMod1.SprLandWidth(this.sprSTCGLand_Sheet1);
                    }
                    // A date is written only when it parses. It is then shown as dd/MM/yyyy, and
                    // an unparsable date leaves the cell as it was.
                    if (Information.IsDate(Tmp.DateofPurchase))
                    {
                        this.sprSTCGLand_Sheet1.Cells[14, checked(intDtlsCtr2 + 4)].Text = Strings.Format(Conversions.ToDate(Tmp.DateofPurchase), "dd/MM/yyyy");
                    }
                    if (Information.IsDate(Tmp.DateofSale))
                    {
                        this.sprSTCGLand_Sheet1.Cells[15, checked(intDtlsCtr2 + 4)].Text = Strings.Format(Conversions.ToDate(Tmp.DateofSale), "dd/MM/yyyy");
                    }
                    // Conversion.Val turns each amount into a double by reading its leading
                    // number, so text with no leading number is stored as 0.
                    this.sprSTCGLand_Sheet1.Cells[2, checked(intDtlsCtr2 + 4)].Value = Conversion.Val(Tmp.FullConsideration);
                    this.sprSTCGLand_Sheet1.Cells[3, checked(intDtlsCtr2 + 4)].Value = Conversion.Val(Tmp.PropertyValuation);
                    this.sprSTCGLand_Sheet1.Cells[4, checked(intDtlsCtr2 + 4)].Value = Conversion.Val(Tmp.FullConsideration50C);
                    this.sprSTCGLand_Sheet1.Cells[6, checked(intDtlsCtr2 + 4)].Value = Conversion.Val(Tmp.AquisitCost);
                    this.sprSTCGLand_Sheet1.Cells[7, checked(intDtlsCtr2 + 4)].Value = Conversion.Val(Tmp.ImproveCost);
                    this.sprSTCGLand_Sheet1.Cells[8, checked(intDtlsCtr2 + 4)].Value = Conversion.Val(Tmp.ExpOnTrans);
                    this.sprSTCGLand_Sheet1.Cells[9, checked(intDtlsCtr2 + 4)].Value = Conversion.Val(Tmp.TotalDedn);
                    this.sprSTCGLand_Sheet1.Cells[10, checked(intDtlsCtr2 + 4)].Value = Conversion.Val(Tmp.Balance);
                    // Sale-level exemptions are handled only when the exemption object exists; the
                    // detail list inside it is checked on its own.
                    if (!Information.IsNothing(Tmp.ExemptionOrDednUs54))
                    {
                        if (!Information.IsNothing(Tmp.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                        {
                            foreach (var Tmp1 in Tmp.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                            {
                                // Each exemption becomes one row in dtSTCG_LandDed. Col1 is the
                                // 1-based sale number (index 0 gives 1), and Description is the
                                // Tag of that sale's row-11 cell, which ties the row to the button
                                // shown there.
                                DataRow NR = this.dtSTCG_LandDed.NewRow();
                                NR["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                NR["AY"] = TPITRMod1.strAY;
                                NR["Description"] = RuntimeHelpers.GetObjectValue(this.sprSTCGLand_Sheet1.Cells[11, checked(intDtlsCtr2 + 4)].Tag);
                                NR["Col1"] = checked(intDtlsCtr2 + 1);
                                NR["Col2"] = Tmp1.ExemptionSecCode;
                                NR["Col3"] = Tmp1.ExemptionAmount;
                                NR["ITRType"] = "ITR-7";
                                this.dtSTCG_LandDed.Rows.Add(NR);
                            }
                        }
                        // The row-11 cell becomes a button. Its caption is "Details" when the
                        // grand total is 0, and otherwise the total itself, so 25000 shows as
                        // "25000". The cell's Value holds the same total in both cases.
                        ButtonCellType BTN2 = new ButtonCellType();
                        if (Conversion.Val(Tmp.ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
                        {
                            BTN2.Text = "Details";
                        }
                        else
                        {
                            BTN2.Text = Conversions.ToString(Conversion.Val(Tmp.ExemptionOrDednUs54.ExemptionGrandTotal));
                        }
                        this.sprSTCGLand_Sheet1.Cells[11, checked(intDtlsCtr2 + 4)].Value = Conversion.Val(Tmp.ExemptionOrDednUs54.ExemptionGrandTotal);
                        this.sprSTCGLand_Sheet1.Cells[11, checked(intDtlsCtr2 + 4)].CellType = BTN2;
                    }
                    // The gain figure for row 12 is written whether or not an exemption section
                    // exists.
                    this.sprSTCGLand_Sheet1.Cells[12, checked(intDtlsCtr2 + 4)].Value = Conversion.Val(Tmp.CapgainonAssets);
                    // Buyer details for this sale go to dtSTCG_Land, one row per buyer, with the
                    // same sale number in Col1 and the row-13 cell Tag in Description. The state
                    // code is passed through TPITRMod1.DecodeState before it is stored.
                    if (!Information.IsNothing(Tmp.TrnsfImmblPrprty))
                    {
                        foreach (var Tmp2 in Tmp.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                        {
                            DataRow NR1 = this.dtSTCG_Land.NewRow();
                            NR1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            NR1["AY"] = TPITRMod1.strAY;
                            NR1["Description"] = RuntimeHelpers.GetObjectValue(this.sprSTCGLand_Sheet1.Cells[13, checked(intDtlsCtr2 + 4)].Tag);
                            NR1["Col1"] = checked(intDtlsCtr2 + 1);
                            NR1["Col2"] = Tmp2.NameOfBuyer;
                            NR1["Col3"] = Tmp2.PANofBuyer;
                            NR1["Col4"] = Tmp2.AaadhaarOfBuyer;
                            NR1["Col5"] = Tmp2.PercentageShare;
                            NR1["Col6"] = Tmp2.Amount;
                            NR1["Col7"] = Tmp2.AddressOfProperty;
                            NR1["Col8"] = Tmp2.PinCode;
                            NR1["Col9"] = TPITRMod1.DecodeState(Tmp2.StateCode);
                            NR1["ITRType"] = "ITR-7";
                            this.dtSTCG_Land.Rows.Add(NR1);
                        }
                    }
                    // A checked increment, so a count past the short range throws
                    // OverflowException rather than wrapping to a negative column.
                    checked { ++intDtlsCtr2; }
                }
            }
            // Every section of sprSTCG below writes into this one column, 4.
            short intDtlsCtr = 4;
            if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg))
            {
                // Slump sale figures are assigned as they come, without Val, so the cells hold the
                // raw JSON values.
                this.sprSTCG_Sheet1.Cells[1, intDtlsCtr].Value = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration;
                this.sprSTCG_Sheet1.Cells[2, intDtlsCtr].Value = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision;
                this.sprSTCG_Sheet1.Cells[3, intDtlsCtr].Value = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets;
                // A dtSTCG_2a row is added only when a full consideration is present. Its
                // Description comes from the Tag of cell [1, 2], column 2 and not column 4.
                if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration))
                {
                    DataRow NR = this.dtSTCG_2a.NewRow();
                    NR["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    NR["AY"] = TPITRMod1.strAY;
                    NR["Description"] = RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[1, 2].Tag);
                    NR["Col1"] = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii;
                    NR["Col2"] = ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii;
                    NR["ITRType"] = "ITR-7";
                    this.dtSTCG_2a.Rows.Add(NR);
                }
            }
            // The break at the end of the loop body means only the first equity/MF entry reaches
            // the sheet; any later entries are never written.
            if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.EquityMFonSTT))
            {
                foreach (var Tmp3 in ITR7.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
                {
                    // Adds one row to sprSTCG while the entry count is at least RowCount minus 1.
                    if (ITR7.ScheduleCG.ShortTermCapGain.EquityMFonSTT.Count >= checked(this.sprSTCG_Sheet1.RowCount - 1))
                    {
                        this.sprSTCG_Sheet1.RowCount = checked(this.sprSTCG_Sheet1.RowCount + 1);
                    }
                    // Only the two known section codes set a label in row 4. Any other code leaves
                    // that cell unchanged.
                    if (Operators.CompareString(Tmp3.MFSectionCode, "1A", false) == 0)
                    {
                        this.sprSTCG_Sheet1.Cells[4, intDtlsCtr].Text = "111A (For Others)";
                    }
                    else if (Operators.CompareString(Tmp3.MFSectionCode, "5AD1biip", false) == 0)
                    {
                        this.sprSTCG_Sheet1.Cells[4, intDtlsCtr].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                    }
                    // These amounts are written as text via Conversions.ToString, unlike the land
                    // sheet, which stores numeric Values.
                    this.sprSTCG_Sheet1.Cells[5, intDtlsCtr].Text = Conversions.ToString(Tmp3.EquityMFonSTTDtls.FullConsideration);
                    this.sprSTCG_Sheet1.Cells[7, intDtlsCtr].Text = Conversions.ToString(Tmp3.EquityMFonSTTDtls.DeductSec48.AquisitCost);
                    this.sprSTCG_Sheet1.Cells[8, intDtlsCtr].Text = Conversions.ToString(Tmp3.EquityMFonSTTDtls.DeductSec48.ImproveCost);
                    this.sprSTCG_Sheet1.Cells[9, intDtlsCtr].Text = Conversions.ToString(Tmp3.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
                    this.sprSTCG_Sheet1.Cells[10, intDtlsCtr].Text = Conversions.ToString(Tmp3.EquityMFonSTTDtls.DeductSec48.TotalDedn);
                    this.sprSTCG_Sheet1.Cells[11, intDtlsCtr].Text = Conversions.ToString(Tmp3.EquityMFonSTTDtls.BalanceCG);
                    this.sprSTCG_Sheet1.Cells[12, intDtlsCtr].Text = Conversions.ToString(Tmp3.EquityMFonSTTDtls.LossSec94of7Or94of8);
                    this.sprSTCG_Sheet1.Cells[13, intDtlsCtr].Text = Conversions.ToString(Tmp3.EquityMFonSTTDtls.CapgainonAssets);
                    break;
                }
            }
            // The two NRI STT figures in rows 15 and 16 are set only when that section exists.
            if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl))
            {
                this.sprSTCG_Sheet1.Cells[15, intDtlsCtr].Value = ITR7.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid;
                this.sprSTCG_Sheet1.Cells[16, intDtlsCtr].Value = ITR7.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid;
            }
            // Rows 19 to 31 take the section 115AD figures in a fixed order: consideration parts,
            // then the section 48 deductions, balance, loss and gain. Row 24 is not written.
            this.sprSTCG_Sheet1.Cells[19, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
            this.sprSTCG_Sheet1.Cells[20, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
            this.sprSTCG_Sheet1.Cells[21, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);
            this.sprSTCG_Sheet1.Cells[22, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
            this.sprSTCG_Sheet1.Cells[23, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);
            this.sprSTCG_Sheet1.Cells[25, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
            this.sprSTCG_Sheet1.Cells[26, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
            this.sprSTCG_Sheet1.Cells[27, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
            this.sprSTCG_Sheet1.Cells[28, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
            this.sprSTCG_Sheet1.Cells[29, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
            this.sprSTCG_Sheet1.Cells[30, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
            this.sprSTCG_Sheet1.Cells[31, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);
            // Rows 34 to 46 follow the same layout for the other-assets section, ending with the
            // deemed gain on depreciable assets in row 46. Row 39 is not written.
            this.sprSTCG_Sheet1.Cells[34, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
            this.sprSTCG_Sheet1.Cells[35, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
            this.sprSTCG_Sheet1.Cells[36, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
            this.sprSTCG_Sheet1.Cells[37, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
            this.sprSTCG_Sheet1.Cells[38, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);
            this.sprSTCG_Sheet1.Cells[40, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
            this.sprSTCG_Sheet1.Cells[41, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
            this.sprSTCG_Sheet1.Cells[42, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
            this.sprSTCG_Sheet1.Cells[43, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
            this.sprSTCG_Sheet1.Cells[44, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
            this.sprSTCG_Sheet1.Cells[45, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
            this.sprSTCG_Sheet1.Cells[46, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);
            // Exemptions for other assets go to dtSTCG_6FDed. With a single column there is no
            // sale number, so Col1 holds the section code and Col2 the amount.
            if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54))
            {
                if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                {
                    foreach (var Tmp4 in ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                    {
                        DataRow NR1 = this.dtSTCG_6FDed.NewRow();
                        NR1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        NR1["AY"] = TPITRMod1.strAY;
                        NR1["Description"] = RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[47, intDtlsCtr].Tag);
                        NR1["Col1"] = Tmp4.ExemptionSecCode;
                        NR1["Col2"] = Tmp4.ExemptionAmount;
                        NR1["ITRType"] = "ITR-7";
                        this.dtSTCG_6FDed.Rows.Add(NR1);
                    }
                }
                // Same button pattern as for land: "Details" for a zero total, else the total,
                // with the cell Value set to the total.
                ButtonCellType BTN2 = new ButtonCellType();
                if (Conversion.Val(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
                {
                    BTN2.Text = "Details";
                }
                else
                {
                    BTN2.Text = Conversions.ToString(Conversion.Val(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
                }
                this.sprSTCG_Sheet1.Cells[47, intDtlsCtr].Value = Conversion.Val(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                this.sprSTCG_Sheet1.Cells[47, intDtlsCtr].CellType = BTN2;
            }
            // Row 48 takes the gain after exemptions and is written whether or not an exemption
            // section exists.
            this.sprSTCG_Sheet1.Cells[48, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);
            // "Y" maps to "Yes" and "N" to "No". Any other value gives "NA", and so does a missing
            // flag, because VB string comparison treats Nothing as an empty string.
            if (Operators.CompareString(ITR7.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag, "Y", false) == 0)
            {
                this.sprSTCG_Sheet1.Cells[49, intDtlsCtr].Text = "Yes";
            }
            else if (Operators.CompareString(ITR7.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag, "N", false) == 0)
            {
                this.sprSTCG_Sheet1.Cells[49, intDtlsCtr].Text = "No";
            }
            else
            {
                this.sprSTCG_Sheet1.Cells[49, intDtlsCtr].Text = "NA";
            }
            // Each previous-year entry becomes a dtSTCG_DeemedCG row, and the loop also sums
            // AmtUnutilized across entries. For example, 1000 and 500 give 1500, which becomes
            // both the button caption and the cell Value in row 50.
            if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.UnutilizedCg))
            {
                double dblUnutilized = 0.0;
                foreach (var Tmp5 in ITR7.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                {
                    DataRow NR2 = this.dtSTCG_DeemedCG.NewRow();
                    NR2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    NR2["AY"] = TPITRMod1.strAY;
                    NR2["Description"] = RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[50, intDtlsCtr].Tag);
                    NR2["Col1"] = Tmp5.PrvYrInWhichAsstTrnsfrd;
                    NR2["Col2"] = Tmp5.SectionClmd;
                    NR2["Col3"] = Tmp5.YrInWhichAssetAcq;
                    NR2["Col4"] = Conversion.Val(Tmp5.AmtUtilized);
                    NR2["Col5"] = Conversion.Val(Tmp5.AmtUnutilized);
                    dblUnutilized += Conversion.Val(Tmp5.AmtUnutilized);
                    NR2["ITRType"] = "ITR-7";
                    this.dtSTCG_DeemedCG.Rows.Add(NR2);
                }
                ButtonCellType BTN2 = new ButtonCellType();
                // With a zero sum the cell only gets a "Details" button, and its Value is left
                // untouched.
                if (dblUnutilized != 0.0)
                {
                    BTN2.Text = Conversions.ToString(dblUnutilized);
                    this.sprSTCG_Sheet1.Cells[50, intDtlsCtr].Value = dblUnutilized;
                    this.sprSTCG_Sheet1.Cells[50, intDtlsCtr].CellType = BTN2;
                }
                else
                {
                    BTN2.Text = "Details";
                    this.sprSTCG_Sheet1.Cells[50, intDtlsCtr].CellType = BTN2;
                }
            }
            // Rows 51 to 56 take the deemed gain totals and the pass-through amounts, split by
            // rate, as text.
            this.sprSTCG_Sheet1.Cells[51, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
            this.sprSTCG_Sheet1.Cells[52, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);
            this.sprSTCG_Sheet1.Cells[53, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);
            this.sprSTCG_Sheet1.Cells[54, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per);
            this.sprSTCG_Sheet1.Cells[55, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
            this.sprSTCG_Sheet1.Cells[56, intDtlsCtr].Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);
            // Zero-based row index into sprSTCG4; each DTAA entry takes the next row, starting at
            // row 0.
            short intRow = 0;
            if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain.NRICgDTAA))
            {
                foreach (var Tmp6 in ITR7.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
                {
                    // Grows sprSTCG4 by one row while the entry count is at least RowCount minus
                    // 1. For example, with 3 entries and RowCount 2, the checks at counts 3 vs 1,
                    // 2 and 3 raise RowCount to 3, 4 and then 5.
                    if (ITR7.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= checked(this.sprSTCG4_Sheet1.RowCount - 1))
                    {
                        this.sprSTCG4_Sheet1.RowCount = checked(this.sprSTCG4_Sheet1.RowCount + 1);
                    }
                    this.sprSTCG4_Sheet1.Cells[(int)intRow, 0].Text = Conversions.ToString(Tmp6.DTAAamt);
                    this.sprSTCG4_Sheet1.Cells[(int)intRow, 1].Text = Tmp6.ItemNoincl;
                    this.sprSTCG4_Sheet1.Cells[(int)intRow, 2].Text = Tmp6.CountryName;
                    this.sprSTCG4_Sheet1.Cells[(int)intRow, 3].Text = Tmp6.CountryCodeExcludingIndia;
                    this.sprSTCG4_Sheet1.Cells[(int)intRow, 4].Text = Tmp6.DTAAarticle;
                    this.sprSTCG4_Sheet1.Cells[(int)intRow, 5].Text = Conversions.ToString(Tmp6.RateAsPerTreaty);
                    // The certification flag shows "Yes" only for "Y"; every other value,
                    // including a missing one, shows "N".
                    this.sprSTCG4_Sheet1.Cells[(int)intRow, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(Tmp6.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "N"));
                    this.sprSTCG4_Sheet1.Cells[(int)intRow, 7].Text = Tmp6.SecITAct;
                    this.sprSTCG4_Sheet1.Cells[(int)intRow, 8].Text = Conversions.ToString(Tmp6.RateAsPerITAct);
                    this.sprSTCG4_Sheet1.Cells[(int)intRow, 9].Text = Conversions.ToString(Tmp6.ApplicableRate);
                    checked { ++intRow; }
                }
            }
            // The three DTAA and overall totals go to the form's text boxes as text.
            this.txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
            this.txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);
            this.txtTotalCGSTCG.Text = Conversions.ToString(ITR7.ScheduleCG.ShortTermCapGain.TotalSTCG);
        }
    }
}
