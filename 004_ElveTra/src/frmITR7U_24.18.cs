/*
 * Copies the short-term capital gain part of a parsed ITR-7 return into this form's spread sheets,
 * detail DataTables and text boxes. Land and building sales go one column per sale into
 * sprSTCGLand, starting at column 4. Each sale's exemption and buyer details are appended to
 * dtSTCG_LandDed and dtSTCG_Land, tagged with the sale's 1-based number. Slump sale, equity fund,
 * NRI, other-asset, deemed and pass-through figures all fill the single column 4 of sprSTCG, and
 * treaty (DTAA) entries fill one row each of sprSTCG4. Every detail row is stamped with
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY, and takes its Description from the Tag of the
 * spread cell it belongs to, so those shared values and tags must be set before this runs. Rows
 * are only appended, never cleared, so existing rows in the DataTables remain alongside the new
 * ones.
 */
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using static BriteRex.API21.ITR7U_24MainJson;

#nullable disable
namespace ElveTra
{
  public partial class frmITR7U_24 : Form
  {

    /// <summary>
    /// Reads ITR7.ScheduleCG.ShortTermCapGain and its NRISecur115AD and SaleOnOtherAssets members
    /// directly, so these must be present; a null there raises NullReferenceException before the
    /// later cells are filled.
    /// </summary>
    private void ImportSTCG(ref ITR7Json ITR7)
    {
      // Zero-based position of the current land sale; the sale's spread column is headerCounter1 +
      // 4 and its detail-row number is headerCounter1 + 1, so the third sale (counter 2) lands in
      // column 6 with Col1 = 3.
      short headerCounter1 = 0;
      // When there is no SaleofLandBuild block the whole land section is skipped and sprSTCGLand
      // keeps whatever it held.
      if (!Information.IsNothing((object) ITR7.ScheduleCG.ShortTermCapGain.SaleofLandBuild))
      {
        // Each element of SaleofLandBuildDtls is one property sale and fills one spread column.
        foreach (ITR7Json.ScheduleCGJson.SaleofLandBuildJson.SaleofLandBuildStcgTypeJson stcgTypeJson in (IEnumerable) ITR7.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
        {
          // Adds one column whenever the target column would fall outside the sheet, e.g. with
          // ColumnCount 5 (columns 0 to 4) the second sale needs column 5, so the count grows to
          // 6; since the column index rises by one per sale, one added column per pass is enough,
          // and TPITRMod1.SprLandWidth is applied to the sheet after each addition.
          if ((int) headerCounter1 + 4 >= this.sprSTCGLand_Sheet1.ColumnCount)
          {
            this.sprSTCGLand_Sheet1.ColumnCount = checked (this.sprSTCGLand_Sheet1.ColumnCount + 1);
            TPITRMod1.SprLandWidth(this.sprSTCGLand_Sheet1);
          }
          // A date is written only when Information.IsDate accepts it, formatted as dd/MM/yyyy;
          // otherwise the cell keeps its previous text.
          if (Information.IsDate(RuntimeHelpers.GetObjectValue(stcgTypeJson.DateofPurchase)))
            this.sprSTCGLand_Sheet1.Cells[14, (int) headerCounter1 + 4].Text = Strings.Format((object) Conversions.ToDate(RuntimeHelpers.GetObjectValue(stcgTypeJson.DateofPurchase)), "dd/MM/yyyy");
          // The sale date follows the same rule, so a sale can show a purchase date without a sale
          // date or the reverse.
          if (Information.IsDate(RuntimeHelpers.GetObjectValue(stcgTypeJson.DateofSale)))
            this.sprSTCGLand_Sheet1.Cells[15, (int) headerCounter1 + 4].Text = Strings.Format((object) Conversions.ToDate(RuntimeHelpers.GetObjectValue(stcgTypeJson.DateofSale)), "dd/MM/yyyy");
          // Conversion.Val turns each amount into a Double, so these cells hold numbers; text that
          // does not start with a number becomes 0, and "12abc" becomes 12.
          this.sprSTCGLand_Sheet1.Cells[2, (int) headerCounter1 + 4].Value = (object) Conversion.Val(RuntimeHelpers.GetObjectValue(stcgTypeJson.FullConsideration));
          this.sprSTCGLand_Sheet1.Cells[3, (int) headerCounter1 + 4].Value = (object) Conversion.Val(RuntimeHelpers.GetObjectValue(stcgTypeJson.PropertyValuation));
          this.sprSTCGLand_Sheet1.Cells[4, (int) headerCounter1 + 4].Value = (object) Conversion.Val(RuntimeHelpers.GetObjectValue(stcgTypeJson.FullConsideration50C));
          this.sprSTCGLand_Sheet1.Cells[6, (int) headerCounter1 + 4].Value = (object) Conversion.Val(RuntimeHelpers.GetObjectValue(stcgTypeJson.AquisitCost));
          this.sprSTCGLand_Sheet1.Cells[7, (int) headerCounter1 + 4].Value = (object) Conversion.Val(RuntimeHelpers.GetObjectValue(stcgTypeJson.ImproveCost));
          this.sprSTCGLand_Sheet1.Cells[8, (int) headerCounter1 + 4].Value = (object) Conversion.Val(RuntimeHelpers.GetObjectValue(stcgTypeJson.ExpOnTrans));
          this.sprSTCGLand_Sheet1.Cells[9, (int) headerCounter1 + 4].Value = (object) Conversion.Val(RuntimeHelpers.GetObjectValue(stcgTypeJson.TotalDedn));
          this.sprSTCGLand_Sheet1.Cells[10, (int) headerCounter1 + 4].Value = (object) Conversion.Val(RuntimeHelpers.GetObjectValue(stcgTypeJson.Balance));
          // The exemption block is handled only when ExemptionOrDednUs54 exists; its detail list
          // is checked separately, so a grand total can still be shown when there are no detail
          // rows.
          if (!Information.IsNothing((object) stcgTypeJson.ExemptionOrDednUs54))
          {
            if (!Information.IsNothing((object) stcgTypeJson.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
            {
              foreach (ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson dtlsJson in (IEnumerable) stcgTypeJson.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
              {
                DataRow row = this.dtSTCG_LandDed.NewRow();
                row["AssesseeNo"] = (object) TPITRMod1.intAssesseeNo;
                row["AY"] = (object) TPITRMod1.strAY;
                // The Description comes from the Tag of this column's row 11 cell, and Col1 holds
                // the 1-based sale number, which together tie each exemption row to its sale
                // column.
                row["Description"] = RuntimeHelpers.GetObjectValue(this.sprSTCGLand_Sheet1.Cells[11, (int) headerCounter1 + 4].Tag);
                row["Col1"] = (object) checked ((int) headerCounter1 + 1);
                row["Col2"] = (object) dtlsJson.ExemptionSecCode;
                row["Col3"] = (object) dtlsJson.ExemptionAmount;
                row["ITRType"] = (object) "ITR-7";
                this.dtSTCG_LandDed.Rows.Add(row);
              }
            }
            // The button shows "Details" when the grand total is 0, including a missing or
            // non-numeric total; otherwise it shows the total, e.g. "150000" displays as 150000.
            ButtonCellType buttonCellType = new ButtonCellType();
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(stcgTypeJson.ExemptionOrDednUs54.ExemptionGrandTotal)) == 0.0)
              buttonCellType.Text = "Details";
            else
              buttonCellType.Text = Conversions.ToString(Conversion.Val((object) Conversion.Val(RuntimeHelpers.GetObjectValue(stcgTypeJson.ExemptionOrDednUs54.ExemptionGrandTotal))));
            // The numeric total is stored as the cell Value as well, so the cell keeps the amount
            // while it displays as a button.
            this.sprSTCGLand_Sheet1.Cells[11, (int) headerCounter1 + 4].Value = (object) Conversion.Val(RuntimeHelpers.GetObjectValue(stcgTypeJson.ExemptionOrDednUs54.ExemptionGrandTotal));
            this.sprSTCGLand_Sheet1.Cells[11, (int) headerCounter1 + 4].CellType = (ICellType) buttonCellType;
          }
          this.sprSTCGLand_Sheet1.Cells[12, (int) headerCounter1 + 4].Value = (object) Conversion.Val(RuntimeHelpers.GetObjectValue(stcgTypeJson.CapgainonAssets));
          // Each buyer of the transferred property becomes one dtSTCG_Land row, described by the
          // Tag of this column's row 13 cell and numbered like the exemption rows.
          if (!Information.IsNothing((object) stcgTypeJson.TrnsfImmblPrprty))
          {
            foreach (ITR7Json.ScheduleCGJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson prprtyDtlsJson in (IEnumerable) stcgTypeJson.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
            {
              DataRow row = this.dtSTCG_Land.NewRow();
              row["AssesseeNo"] = (object) TPITRMod1.intAssesseeNo;
              row["AY"] = (object) TPITRMod1.strAY;
              row["Description"] = RuntimeHelpers.GetObjectValue(this.sprSTCGLand_Sheet1.Cells[13, (int) headerCounter1 + 4].Tag);
              row["Col1"] = (object) checked ((int) headerCounter1 + 1);
              row["Col2"] = (object) prprtyDtlsJson.NameOfBuyer;
              row["Col3"] = (object) prprtyDtlsJson.PANofBuyer;
              row["Col4"] = (object) prprtyDtlsJson.AaadhaarOfBuyer;
              row["Col5"] = (object) prprtyDtlsJson.PercentageShare;
              row["Col6"] = (object) prprtyDtlsJson.Amount;
              row["Col7"] = (object) prprtyDtlsJson.AddressOfProperty;
              row["Col8"] = (object) prprtyDtlsJson.PinCode;
              // The state code is passed through TPITRMod1.DecodeState before it is stored.
              row["Col9"] = (object) TPITRMod1.DecodeState(prprtyDtlsJson.StateCode);
              row["ITRType"] = (object) "ITR-7";
              this.dtSTCG_Land.Rows.Add(row);
            }
          }
          // Checked arithmetic, so a count beyond short.MaxValue would raise OverflowException
          // rather than wrap round to a negative column.
          headerCounter1 = checked ((short) ((int) headerCounter1 + 1));
        }
      }
      // The rest of the method writes sprSTCG only in column 4; unlike the land sheet, this sheet
      // has a single value column.
      int headerCounter2 = 4;
      if (!Information.IsNothing((object) ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg))
      {
        // These three values are assigned as the raw objects, without Conversion.Val.
        this.sprSTCG_Sheet1.Cells[1, headerCounter2].Value = (object) ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration;
        this.sprSTCG_Sheet1.Cells[2, headerCounter2].Value = (object) ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision;
        this.sprSTCG_Sheet1.Cells[3, headerCounter2].Value = (object) ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets;
        // A dtSTCG_2a row is added only when FullConsideration is present; its Description comes
        // from the Tag of cell [1, 2], column 2 rather than the value column.
        if (!Information.IsNothing((object) ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration))
        {
          DataRow row = this.dtSTCG_2a.NewRow();
          row["AssesseeNo"] = (object) TPITRMod1.intAssesseeNo;
          row["AY"] = (object) TPITRMod1.strAY;
          row["Description"] = RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[1, 2].Tag);
          row["Col1"] = (object) ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii;
          row["Col2"] = (object) ITR7.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii;
          row["ITRType"] = (object) "ITR-7";
          this.dtSTCG_2a.Rows.Add(row);
        }
      }
      // EquityMFonSTT is a list, but the loop breaks after its first item, so only the first entry
      // reaches the sheet.
      if (!Information.IsNothing((object) ITR7.ScheduleCG.ShortTermCapGain.EquityMFonSTT))
      {
        foreach (ITR7Json.ScheduleCGJson.ShortTermCapGainJson.EquityMFonSTTJson equityMfonSttJson in (IEnumerable) ITR7.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
        {
          // Adds one row when the entry count is at least RowCount - 1, e.g. 3 entries against 60
          // rows adds nothing; because of the break this check runs at most once.
          if (ITR7.ScheduleCG.ShortTermCapGain.EquityMFonSTT.Count >= this.sprSTCG_Sheet1.RowCount - 1)
            this.sprSTCG_Sheet1.RowCount = checked (this.sprSTCG_Sheet1.RowCount + 1);
          // CompareString with false is a case-sensitive comparison; "1A" and "5AD1biip" map to
          // display text, and any other code leaves row 4 unchanged.
          if (Operators.CompareString(equityMfonSttJson.MFSectionCode, "1A", false) == 0)
            this.sprSTCG_Sheet1.Cells[4, headerCounter2].Text = "111A (For Others)";
          else if (Operators.CompareString(equityMfonSttJson.MFSectionCode, "5AD1biip", false) == 0)
            this.sprSTCG_Sheet1.Cells[4, headerCounter2].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
          // EquityMFonSTTDtls and its DeductSec48 are read directly, so the first entry must carry
          // both; the values are written as text through Conversions.ToString.
          this.sprSTCG_Sheet1.Cells[5, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(equityMfonSttJson.EquityMFonSTTDtls.FullConsideration));
          this.sprSTCG_Sheet1.Cells[7, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(equityMfonSttJson.EquityMFonSTTDtls.DeductSec48.AquisitCost));
          this.sprSTCG_Sheet1.Cells[8, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(equityMfonSttJson.EquityMFonSTTDtls.DeductSec48.ImproveCost));
          this.sprSTCG_Sheet1.Cells[9, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(equityMfonSttJson.EquityMFonSTTDtls.DeductSec48.ExpOnTrans));
          this.sprSTCG_Sheet1.Cells[10, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(equityMfonSttJson.EquityMFonSTTDtls.DeductSec48.TotalDedn));
          this.sprSTCG_Sheet1.Cells[11, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(equityMfonSttJson.EquityMFonSTTDtls.BalanceCG));
          this.sprSTCG_Sheet1.Cells[12, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(equityMfonSttJson.EquityMFonSTTDtls.LossSec94of7Or94of8));
          this.sprSTCG_Sheet1.Cells[13, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(equityMfonSttJson.EquityMFonSTTDtls.CapgainonAssets));
          break;
        }
      }
      // The two NRI amounts go to rows 15 and 16 only when NRITransacSec48Dtl is present.
      if (!Information.IsNothing((object) ITR7.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl))
      {
        this.sprSTCG_Sheet1.Cells[15, headerCounter2].Value = (object) ITR7.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid;
        this.sprSTCG_Sheet1.Cells[16, headerCounter2].Value = (object) ITR7.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid;
      }
      // The NRISecur115AD figures fill rows 19 to 31 as text, with row 24 not written.
      this.sprSTCG_Sheet1.Cells[19, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr));
      this.sprSTCG_Sheet1.Cells[20, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr));
      this.sprSTCG_Sheet1.Cells[21, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA));
      this.sprSTCG_Sheet1.Cells[22, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr));
      this.sprSTCG_Sheet1.Cells[23, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration));
      this.sprSTCG_Sheet1.Cells[25, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost));
      this.sprSTCG_Sheet1.Cells[26, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost));
      this.sprSTCG_Sheet1.Cells[27, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans));
      this.sprSTCG_Sheet1.Cells[28, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn));
      this.sprSTCG_Sheet1.Cells[29, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG));
      this.sprSTCG_Sheet1.Cells[30, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8));
      this.sprSTCG_Sheet1.Cells[31, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets));
      // The other-asset figures fill rows 34 to 46 the same way, with row 39 not written.
      this.sprSTCG_Sheet1.Cells[34, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr));
      this.sprSTCG_Sheet1.Cells[35, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr));
      this.sprSTCG_Sheet1.Cells[36, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA));
      this.sprSTCG_Sheet1.Cells[37, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr));
      this.sprSTCG_Sheet1.Cells[38, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration));
      this.sprSTCG_Sheet1.Cells[40, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost));
      this.sprSTCG_Sheet1.Cells[41, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost));
      this.sprSTCG_Sheet1.Cells[42, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans));
      this.sprSTCG_Sheet1.Cells[43, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn));
      this.sprSTCG_Sheet1.Cells[44, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG));
      this.sprSTCG_Sheet1.Cells[45, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8));
      this.sprSTCG_Sheet1.Cells[46, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset));
      // Same exemption pattern as the land sales, except that there is only one column, so the
      // dtSTCG_6FDed rows carry no sale number: Col1 is the section code and Col2 the amount.
      if (!Information.IsNothing((object) ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54))
      {
        if (!Information.IsNothing((object) ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
        {
          foreach (ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson dtlsJson in (IEnumerable) ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
          {
            DataRow row = this.dtSTCG_6FDed.NewRow();
            row["AssesseeNo"] = (object) TPITRMod1.intAssesseeNo;
            row["AY"] = (object) TPITRMod1.strAY;
            row["Description"] = RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[47, headerCounter2].Tag);
            row["Col1"] = (object) dtlsJson.ExemptionSecCode;
            row["Col2"] = (object) dtlsJson.ExemptionAmount;
            row["ITRType"] = (object) "ITR-7";
            this.dtSTCG_6FDed.Rows.Add(row);
          }
        }
        // Button text follows the same rule: "Details" for a zero total, otherwise the numeric
        // total.
        ButtonCellType buttonCellType = new ButtonCellType();
        if (Conversion.Val(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal)) == 0.0)
          buttonCellType.Text = "Details";
        else
          buttonCellType.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal)));
        this.sprSTCG_Sheet1.Cells[47, headerCounter2].Value = (object) Conversion.Val(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
        this.sprSTCG_Sheet1.Cells[47, headerCounter2].CellType = (ICellType) buttonCellType;
      }
      this.sprSTCG_Sheet1.Cells[48, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets));
      // "Y" shows "Yes", "N" shows "No", and any other value, including a null flag, shows "NA".
      if (Operators.CompareString(ITR7.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag, "Y", false) == 0)
        this.sprSTCG_Sheet1.Cells[49, headerCounter2].Text = "Yes";
      else if (Operators.CompareString(ITR7.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag, "N", false) == 0)
        this.sprSTCG_Sheet1.Cells[49, headerCounter2].Text = "No";
      else
        this.sprSTCG_Sheet1.Cells[49, headerCounter2].Text = "NA";
      // Each prior-year entry becomes a dtSTCG_DeemedCG row, and num sums the unutilized amounts,
      // e.g. entries of 5000 and 2500 give 7500, which the row 50 button then shows.
      if (!Information.IsNothing((object) ITR7.ScheduleCG.ShortTermCapGain.UnutilizedCg))
      {
        double num = 0.0;
        foreach (ITR7Json.ScheduleCGJson.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson prvYrDtlsJson in (IEnumerable) ITR7.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
        {
          DataRow row = this.dtSTCG_DeemedCG.NewRow();
          row["AssesseeNo"] = (object) TPITRMod1.intAssesseeNo;
          row["AY"] = (object) TPITRMod1.strAY;
          row["Description"] = RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[50, headerCounter2].Tag);
          row["Col1"] = (object) prvYrDtlsJson.PrvYrInWhichAsstTrnsfrd;
          row["Col2"] = (object) prvYrDtlsJson.SectionClmd;
          row["Col3"] = (object) prvYrDtlsJson.YrInWhichAssetAcq;
          // Both amounts are stored as Doubles through Conversion.Val, and the same parsed value
          // is what is added to num.
          row["Col4"] = (object) Conversion.Val((object) prvYrDtlsJson.AmtUtilized);
          row["Col5"] = (object) Conversion.Val((object) prvYrDtlsJson.AmtUnutilized);
          num += Conversion.Val((object) prvYrDtlsJson.AmtUnutilized);
          row["ITRType"] = (object) "ITR-7";
          this.dtSTCG_DeemedCG.Rows.Add(row);
        }
        ButtonCellType buttonCellType = new ButtonCellType();
        // When the sum is 0 the button reads "Details" and the cell Value is left as it was;
        // otherwise the sum is both the Value and the button text.
        if (num != 0.0)
        {
          buttonCellType.Text = Conversions.ToString(num);
          this.sprSTCG_Sheet1.Cells[50, headerCounter2].Value = (object) num;
          this.sprSTCG_Sheet1.Cells[50, headerCounter2].CellType = (ICellType) buttonCellType;
        }
        else
        {
          buttonCellType.Text = "Details";
          this.sprSTCG_Sheet1.Cells[50, headerCounter2].CellType = (ICellType) buttonCellType;
        }
      }
      // The deemed-gain and pass-through totals fill rows 51 to 56 as text.
      this.sprSTCG_Sheet1.Cells[51, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.AmtDeemedStcg));
      this.sprSTCG_Sheet1.Cells[52, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg));
      this.sprSTCG_Sheet1.Cells[53, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG));
      this.sprSTCG_Sheet1.Cells[54, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per));
      this.sprSTCG_Sheet1.Cells[55, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per));
      this.sprSTCG_Sheet1.Cells[56, headerCounter2].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate));
      // Zero-based row in sprSTCG4 for each treaty entry; here entries run down rows, not across
      // columns.
      short index = 0;
      if (!Information.IsNothing((object) ITR7.ScheduleCG.ShortTermCapGain.NRICgDTAA))
      {
        foreach (ITR7Json.ScheduleCGJson.NRICgDTAAJson.NRIDTAADtlsJson nridtaaDtlsJson in (IEnumerable) ITR7.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
        {
          // Adds one row per pass while the entry count is at least RowCount - 1, e.g. 4 entries
          // and 3 rows grow to 4, 5, then 6 rows, so the row being written is always inside the
          // sheet and a spare row remains.
          if (ITR7.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= this.sprSTCG4_Sheet1.RowCount - 1)
            this.sprSTCG4_Sheet1.RowCount = checked (this.sprSTCG4_Sheet1.RowCount + 1);
          this.sprSTCG4_Sheet1.Cells[(int) index, 0].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(nridtaaDtlsJson.DTAAamt));
          this.sprSTCG4_Sheet1.Cells[(int) index, 1].Text = nridtaaDtlsJson.ItemNoincl;
          this.sprSTCG4_Sheet1.Cells[(int) index, 2].Text = nridtaaDtlsJson.CountryName;
          this.sprSTCG4_Sheet1.Cells[(int) index, 3].Text = nridtaaDtlsJson.CountryCodeExcludingIndia;
          this.sprSTCG4_Sheet1.Cells[(int) index, 4].Text = nridtaaDtlsJson.DTAAarticle;
          this.sprSTCG4_Sheet1.Cells[(int) index, 5].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(nridtaaDtlsJson.RateAsPerTreaty));
          // TaxRescertifiedFlag "Y" shows "Yes"; any other value, including null, shows "N".
          this.sprSTCG4_Sheet1.Cells[(int) index, 6].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(nridtaaDtlsJson.TaxRescertifiedFlag, "Y", false) == 0, (object) "Yes", (object) "N")));
          this.sprSTCG4_Sheet1.Cells[(int) index, 7].Text = nridtaaDtlsJson.SecITAct;
          this.sprSTCG4_Sheet1.Cells[(int) index, 8].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(nridtaaDtlsJson.RateAsPerITAct));
          this.sprSTCG4_Sheet1.Cells[(int) index, 9].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(nridtaaDtlsJson.ApplicableRate));
          index = checked ((short) ((int) index + 1));
        }
      }
      // The three treaty and total figures go straight into text boxes, outside the spread sheets.
      this.txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg));
      this.txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg));
      this.txtTotalCGSTCG.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(ITR7.ScheduleCG.ShortTermCapGain.TotalSTCG));
    }
  }
}
