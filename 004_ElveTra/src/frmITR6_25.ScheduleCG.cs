/*
 * Converts the capital-gains entries on the ITR-6 form into the JSON object tree that is later
 * serialised. The method first walks the short-term grids and tables, then the long-term ones, and
 * then the totals, the deduction claim sheets, the loss set-off grid and the accrual grid.
 * Schedule112A and Schedule115AD are built last, and only when their sheets hold rows. Every
 * amount follows one path: it is read from a cell, text box or data table column, parsed with
 * Conversion.Val, rounded with Math.Round and cast to long. The method keeps no state of its own
 * beyond the ITR6 object it fills; it reads form controls and data tables that other form code is
 * expected to have filled beforehand.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon;

namespace ElveTra
{
  public partial class frmITR6_25 : Form
  {
    /// <summary>
    /// Fills ITR6.ScheduleCG, and possibly ITR6.Schedule112A and ITR6.Schedule115AD, from the
    /// form's current contents. ITR6 is passed by ref, but the method never replaces ITR6 itself;
    /// it only assigns properties on it. The loop variables i and j are reused by many sections. In
    /// the land and building loops i is a sheet column index, and everywhere else it is a row
    /// index, so each section sets it again before use. None of the conversions below are caught
    /// here, so any exception leaves ITR6 with a partly built ScheduleCG.
    /// </summary>
    private void GenerateScheduleCGFor23(ref ITR6JSon ITR6)
    {
      // A new ScheduleCG replaces whatever the object held before, so nothing from an earlier call
      // survives in this part. Schedule112A and Schedule115AD are different: they are assigned
      // only further down and only when their sheets have rows, so when a sheet is empty the value
      // already on ITR6 stays as it was.
      ITR6.ScheduleCG = new ScheduleCGJSon();
      ITR6.ScheduleCG.ShortTermCapGain = new ShortTermCapGainJSon();
      // Column 4 of the summary sheets holds the main amount for each row. Several blocks also
      // read column 5 directly, as a literal, to fill a second object with the same shape (for
      // example the _BE and unsuffixed pairs). For that reason, changing col alone does not move
      // those column-5 reads.
      short col = 4;
      int i;
      int j;
      // Everything below runs in a checked context. Any integer or short conversion that overflows
      // throws OverflowException instead of wrapping around. For example, a data table with 40,000
      // rows makes (short)(Rows.Count - 1) throw in the loops that use a short row counter,
      // because a short holds at most 32,767.
      checked
      {
        ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild = new ShortTermCapGainJSon.SaleofLandBuildJson();
        // The detail list starts as null and is created only when the first qualifying column
        // appears. A sheet with no qualifying column therefore leaves SaleofLandBuildDtls null
        // rather than an empty list, and the serialiser receives a missing value, not an empty
        // array.
        ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = null;
        // Each column from index 4 to the last one describes one property sold. The loop visits
        // them in order, so the JSON list keeps the same left-to-right order as the sheet.
        int colCnt = this.sprSTCGLand_Sheet1.ColumnCount - 1;
        i = 4;
        while (i <= colCnt)
        {
          // A column counts as a filled property when the value in row 4 or the value in row 10 is
          // non-zero. Both operands of | are evaluated, which is harmless here because neither has
          // side effects. A column where both cells are blank or zero is skipped entirely, along
          // with any detail rows that point to it.
          if (Conversion.Val(this.sprSTCGLand_Sheet1.Cells[4, i].Value) != 0.0 | Conversion.Val(this.sprSTCGLand_Sheet1.Cells[10, i].Value) != 0.0)
          {
            if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
              ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = new List<ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon>();
            ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon buildDtlsJsOn = new ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon();
            // Each amount takes the same path. Conversion.Val turns the cell value into a double,
            // and a blank cell becomes 0. Math.Round then rounds half to even, and
            // Conversions.ToLong stores the result. For example, 1234.5 becomes 1234 and 1235.5
            // becomes 1236, because halves go to the even neighbour.
            buildDtlsJsOn.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCGLand_Sheet1.Cells[2, i].Value)));
            buildDtlsJsOn.PropertyValuation = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCGLand_Sheet1.Cells[3, i].Value)));
            buildDtlsJsOn.FullConsideration50C = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCGLand_Sheet1.Cells[4, i].Value)));
            buildDtlsJsOn.AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCGLand_Sheet1.Cells[6, i].Value)));
            buildDtlsJsOn.ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCGLand_Sheet1.Cells[7, i].Value)));
            buildDtlsJsOn.ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCGLand_Sheet1.Cells[8, i].Value)));
            buildDtlsJsOn.TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCGLand_Sheet1.Cells[9, i].Value)));
            buildDtlsJsOn.Balance = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCGLand_Sheet1.Cells[10, i].Value)));
            // The purchase and sale dates are read from rows 14 and 15 and written in yyyy-MM-dd
            // form. Nothing checks these cells with IsDate first. Text that Conversions.ToDate
            // cannot parse, including an empty cell, throws InvalidCastException and stops the
            // whole build. The long-term block further down guards the same step with IsDate.
            buildDtlsJsOn.DateofPurchase = Strings.Format(Conversions.ToDate(this.sprSTCGLand_Sheet1.Cells[14, i].Text), "yyyy-MM-dd");
            buildDtlsJsOn.DateofSale = Strings.Format(Conversions.ToDate(this.sprSTCGLand_Sheet1.Cells[15, i].Text), "yyyy-MM-dd");
            buildDtlsJsOn.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon();
            // Exemption rows live in a separate table that covers every property. Each row names
            // its property by number in Col1, and the loop below keeps only the rows for the
            // current column.
            if (this.dtSTCG_LandDed.Rows.Count > 0)
            {
              buildDtlsJsOn.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
              ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson us54DtlsJson;
              for (short lastRow = (short) (this.dtSTCG_LandDed.Rows.Count - 1), row = 0; row <= lastRow; row++)
              {
                // The property number is the sheet column index minus 3, so column 4 is property 1
                // and column 6 is property 3. For example, a dtSTCG_LandDed row whose Col1 is "2"
                // attaches only to the property in column 5. A row whose Col1 matches no filled
                // column is silently dropped.
                if (Conversion.Val(this.dtSTCG_LandDed.Rows[row]["Col1"].ToString()) == (double) (i - 3))
                {
                  us54DtlsJson = new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                  // The section code is copied exactly as stored in Col2, without trimming. Only
                  // the amount in Col3 goes through the Val, Round and ToLong path.
                  us54DtlsJson.ExemptionSecCode = this.dtSTCG_LandDed.Rows[row]["Col2"].ToString();
                  us54DtlsJson.ExemptionAmount = Conversions.ToLong(Math.Round(Conversion.Val(this.dtSTCG_LandDed.Rows[row]["Col3"].ToString())));
                  buildDtlsJsOn.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(us54DtlsJson);
                }
              }
            }
            // The grand total comes from sheet row 11. It is not summed from the detail rows added
            // above, so it reflects whatever the sheet shows even if the table rows do not add up
            // to it.
            buildDtlsJsOn.ExemptionOrDednUs54.ExemptionGrandTotal = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCGLand_Sheet1.Cells[11, i].Value)));
            buildDtlsJsOn.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCGLand_Sheet1.Cells[12, i].Value)));
            // The transferee block is created whenever dtSTCG_Land has any rows at all, even if
            // none of them belong to this column. In that case the property gets a
            // TrnsfImmblPrprty with an empty TrnsfImmblPrprtyDtls list.
            if (this.dtSTCG_Land.Rows.Count > 0)
            {
              buildDtlsJsOn.TrnsfImmblPrprty = new TrnsfImmblPrprtyJson();
              buildDtlsJsOn.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
              TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson prprtyDtlsJson;
              for (short lastRow = (short) (this.dtSTCG_Land.Rows.Count - 1), row = 0; row <= lastRow; row++)
              {
                // The same rule as for exemptions applies here: Col1 must equal the column index
                // minus 3. Column 4 therefore collects the buyers whose Col1 is 1.
                if (Conversion.Val(this.dtSTCG_Land.Rows[row]["Col1"].ToString()) == (double) (i - 3))
                {
                  prprtyDtlsJson = new TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                  prprtyDtlsJson.NameOfBuyer = this.dtSTCG_Land.Rows[row]["Col2"].ToString();
                  // The buyer identifiers are copied only when they have the exact lengths checked
                  // here: 10 characters for PANofBuyer and 12 for AaadhaarOfBuyer. Any other
                  // length, including an empty string, leaves that property unset instead of
                  // sending a partial value.
                  if (Strings.Len(this.dtSTCG_Land.Rows[row]["Col3"].ToString()) == 10)
                    prprtyDtlsJson.PANofBuyer = this.dtSTCG_Land.Rows[row]["Col3"].ToString();
                  if (Strings.Len(this.dtSTCG_Land.Rows[row]["Col4"].ToString()) == 12)
                    prprtyDtlsJson.AaadhaarOfBuyer = this.dtSTCG_Land.Rows[row]["Col4"].ToString();
                  // The share percentage stays a double and is not rounded, so a value such as
                  // 33.33 passes through unchanged. The buyer amount on the next line is rounded
                  // to a whole number.
                  prprtyDtlsJson.PercentageShare = Conversion.Val(this.dtSTCG_Land.Rows[row]["Col5"].ToString());
                  prprtyDtlsJson.Amount = Conversions.ToLong(Math.Round(Conversion.Val(this.dtSTCG_Land.Rows[row]["Col6"].ToString())));
                  prprtyDtlsJson.AddressOfProperty = this.dtSTCG_Land.Rows[row]["Col7"].ToString();
                  // Unlike the other numeric fields, the pin code goes straight to
                  // Conversions.ToLong without Conversion.Val. An empty or non-numeric Col8
                  // therefore throws InvalidCastException instead of becoming 0.
                  prprtyDtlsJson.PinCode = Conversions.ToLong(this.dtSTCG_Land.Rows[row]["Col8"].ToString());
                  // The state text in Col9 is passed through TPITRMod1.EncodeState, and the result
                  // becomes StateCode. It is the only field in this block converted by that
                  // helper.
                  prprtyDtlsJson.StateCode = TPITRMod1.EncodeState(this.dtSTCG_Land.Rows[row]["Col9"].ToString());
                  buildDtlsJsOn.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(prprtyDtlsJson);
                }
              }
            }
            // The property is appended only after its exemption and buyer sub-lists are complete.
            // Because the list was created above at the first qualifying column, it is never null
            // at this point.
            ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Add(buildDtlsJsOn);
          }
          i = i + 1;
        }
        // The two FMV amounts come from the first row of dtSTCG_2a only, and any further rows are
        // ignored. When the table is empty, both amounts are 0 and the first row is never indexed,
        // so an empty table does not throw. The remaining three amounts come from rows 1 to 3 of
        // column 4 of the short-term summary sheet.
        ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg = new ShortTermCapGainJSon.SlumpSaleInStcgJSon()
        {
          FMV11UAEii = Conversions.ToLong(Math.Round(this.dtSTCG_2a.Rows.Count <= 0 ? 0.0 : Conversion.Val(this.dtSTCG_2a.Rows[0]["col1"].ToString()))),
          FMV11UAEiii = Conversions.ToLong(Math.Round(this.dtSTCG_2a.Rows.Count <= 0 ? 0.0 : Conversion.Val(this.dtSTCG_2a.Rows[0]["col2"].ToString()))),
          FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[1, col].Value))),
          NetWorthOfDivision = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[2, col].Value))),
          CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[3, col].Value)))
        };
        // The equity list always receives exactly one entry, built below. The entry combines the
        // column 4 and column 5 amounts of rows 5 to 13.
        ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT = new List<ShortTermCapGainJSon.EquityMFonSTTJSon>();
        ShortTermCapGainJSon.EquityMFonSTTJSon equityMFonSTT = new ShortTermCapGainJSon.EquityMFonSTTJSon();
        // The section code is chosen from the trimmed text in row 4, checking column 4 and column
        // 5. If either column starts with "111A", the code is "1A". Otherwise, if either starts
        // with "115AD", the code is "5AD1biip". Anything else, including blank cells, falls back
        // to "1A". The checks run in this order, so "111A" wins when the two columns disagree.
        if (Strings.Trim(this.sprSTCG_Sheet1.Cells[4, col].Text).StartsWith("111A") | Strings.Trim(this.sprSTCG_Sheet1.Cells[4, 5].Text).StartsWith("111A"))
          equityMFonSTT.MFSectionCode = "1A";
        else if (Strings.Trim(this.sprSTCG_Sheet1.Cells[4, col].Text).StartsWith("115AD") | Strings.Trim(this.sprSTCG_Sheet1.Cells[4, 5].Text).StartsWith("115AD"))
          equityMFonSTT.MFSectionCode = "5AD1biip";
        else
          equityMFonSTT.MFSectionCode = "1A";
        // The _BE object takes column 4 of rows 5 and 7 to 13. Row 6 is not read in this block.
        equityMFonSTT.EquityMFonSTTDtls_BE = new ShortTermCapGainJSon.EquityMFonSTTJSon.EquityMFonSTTDtls_BEJSon()
        {
          FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[5, col].Value))),
          DeductSec48 = new DeductSec48JSon()
          {
            AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[7, col].Value))),
            ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[8, col].Value))),
            ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[9, col].Value))),
            TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[10, col].Value)))
          },
          BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[11, col].Value))),
          LossSec94of7Or94of8 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[12, col].Value))),
          CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[13, col].Value)))
        };
        // The unsuffixed object reads the same rows as the _BE one, but from column 5, which is
        // written as a literal and does not depend on col.
        equityMFonSTT.EquityMFonSTTDtls = new ShortTermCapGainJSon.EquityMFonSTTJSon.EquityMFonSTTDtlsJSon()
        {
          FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[5, 5].Value))),
          DeductSec48 = new DeductSec48JSon()
          {
            AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[7, 5].Value))),
            ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[8, 5].Value))),
            ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[9, 5].Value))),
            TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[10, 5].Value)))
          },
          BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[11, 5].Value))),
          LossSec94of7Or94of8 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[12, 5].Value))),
          CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[13, 5].Value)))
        };
        // The total adds the two raw row-13 values before rounding, so it can differ from the sum
        // of the two rounded parts. For example, 100.5 and 200.5 round separately to 100 and 200
        // (sum 300), while their raw sum of 301.0 gives a total of 301.
        equityMFonSTT.TotalCapGainonassets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[13, col].Value) + Conversion.Val(this.sprSTCG_Sheet1.Cells[13, 5].Value)));
        ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT.Add(equityMFonSTT);
        // The four NRI amounts come from rows 15 to 18 of column 4 and are copied without any
        // cross-check.
        ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl = new NRITransacSec48DtlJSon()
        {
          NRItaxSTTPaid = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[15, col].Value))),
          NRItaxSTTPaidTransferBE = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[16, col].Value))),
          NRItaxSTTPaidTransferAE = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[17, col].Value))),
          NRItaxSTTNotPaid = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[18, col].Value)))
        };
        // This block covers rows 21 to 33 of column 4. The four consideration parts are in rows 21
        // to 24, the full consideration is in row 25, the deductions are in rows 27 to 30, and
        // rows 31 to 33 hold the balance, loss and gain. Row 26 is not read.
        ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD = new NRISecur115ADJSon()
        {
          FullValueConsdRecvUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[21, col].Value))),
          FairMrktValueUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[22, col].Value))),
          FullValueConsdSec50CA = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[23, col].Value))),
          FullValueConsdOthUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[24, col].Value))),
          FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[25, col].Value))),
          DeductSec48 = new Deductsec481()
          {
            AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[27, col].Value))),
            ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[28, col].Value))),
            ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[29, col].Value))),
            TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[30, col].Value)))
          },
          BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[31, col].Value))),
          LossSec94of7Or94of8 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[32, col].Value))),
          CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[33, col].Value)))
        };
        // This block reads rows 36 to 48 of column 4 in the same pattern as the block above, plus
        // a deemed amount in row 48. ExemptionOrDednUs54 is created here as an empty object so the
        // lines that follow can attach details and a total to it.
        ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets = new SaleOnOtherAssetsJSon()
        {
          FullValueConsdRecvUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[36, col].Value))),
          FairMrktValueUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[37, col].Value))),
          FullValueConsdSec50CA = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[38, col].Value))),
          FullValueConsdOthUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[39, col].Value))),
          FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[40, col].Value))),
          DeductSec48 = new Deductsec482()
          {
            AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[42, col].Value))),
            ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[43, col].Value))),
            ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[44, col].Value))),
            TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[45, col].Value)))
          },
          BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[46, col].Value))),
          LossSec94of7Or94of8 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[47, col].Value))),
          DeemedSTCGDeprAsset = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[48, col].Value))),
          ExemptionOrDednUs54 = new Exemptionordednus541()
        };
        // Every row of dtSTCG_6FDed is added, in table order. Unlike the land exemptions, there is
        // no Col1 property number to filter on; here Col1 is the section code and Col2 the amount.
        if (this.dtSTCG_6FDed.Rows.Count > 0)
        {
          ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<Exemptionordednus541.ExemptionOrDednUs54DtlsJson>();
          int lastRow = this.dtSTCG_6FDed.Rows.Count - 1;
          i = 0;
          while (i <= lastRow)
          {
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(new Exemptionordednus541.ExemptionOrDednUs54DtlsJson()
            {
              ExemptionSecCode = this.dtSTCG_6FDed.Rows[i]["Col1"].ToString(),
              ExemptionAmount = Conversions.ToLong(Math.Round(Conversion.Val(this.dtSTCG_6FDed.Rows[i]["Col2"].ToString())))
            });
            i = i + 1;
          }
        }
        // The exemption grand total is taken from sheet row 49 and the gain from row 50. Both are
        // set whether or not any detail rows exist, so an empty table still yields a total.
        ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[49, col].Value)));
        ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[50, col].Value)));
        // The text in row 51 is compared case-sensitively, because CompareString's third argument
        // is false. Only "Yes" maps to "Y" and only "No" maps to "N". Any other text, including
        // "yes", "NO" and blank, becomes "X".
        string str1 = this.sprSTCG_Sheet1.Cells[51, col].Text;
        if (Operators.CompareString(str1, "Yes", false) == 0)
          ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag = "Y";
        else if (Operators.CompareString(str1, "No", false) == 0)
          ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag = "N";
        else
          ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag = "X";
        // UnutilizedCg stays null when dtSTCG_DeemedCG has no rows. When the table has rows, each
        // one becomes one entry in table order. The year and section values are copied as text,
        // and only the two amounts are rounded.
        if (this.dtSTCG_DeemedCG.Rows.Count > 0)
        {
          ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg = new UnutilizedCgJson();
          if (this.dtSTCG_DeemedCG.Rows.Count > 0)
          {
            ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson>();
            int lastRow = this.dtSTCG_DeemedCG.Rows.Count - 1;
            i = 0;
            while (i <= lastRow)
            {
              ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(new UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson()
              {
                PrvYrInWhichAsstTrnsfrd = this.dtSTCG_DeemedCG.Rows[i]["col1"].ToString(),
                SectionClmd = Strings.Trim(this.dtSTCG_DeemedCG.Rows[i]["col2"].ToString()),
                YrInWhichAssetAcq = this.dtSTCG_DeemedCG.Rows[i]["col3"].ToString(),
                AmtUtilized = Conversions.ToLong(Math.Round(Conversion.Val(this.dtSTCG_DeemedCG.Rows[i]["col4"].ToString()))),
                AmtUnutilized = Conversions.ToLong(Math.Round(Conversion.Val(this.dtSTCG_DeemedCG.Rows[i]["col5"].ToString())))
              });
              i = i + 1;
            }
          }
        }
        // The deemed and pass-through amounts come from rows 53 to 59 of column 4, one property
        // per row. They are totals kept on the sheet and are not recomputed from the lists built
        // above.
        ITR6.ScheduleCG.ShortTermCapGain.AmtDeemedStcg = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[53, col].Value)));
        ITR6.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[54, col].Value)));
        ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[55, col].Value)));
        ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[56, col].Value)));
        ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[57, col].Value)));
        ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[58, col].Value)));
        ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[59, col].Value)));
        // The loop reads rows 0 to NonEmptyRowCount minus 1. It therefore assumes the filled rows
        // start at row 0 with no blank rows between them; a gap would move later rows past the
        // loop's end. The DTAA block is created only when that count is above zero, so otherwise
        // NRICgDTAA stays null.
        if (this.sprSTCG4_Sheet1.NonEmptyRowCount > 0)
        {
          ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA = new NRICgDTAAJson();
          ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls = new List<NRICgDTAAJson.NRIDTAADtlsJson>();
          int lastRow = this.sprSTCG4_Sheet1.NonEmptyRowCount - 1;
          i = 0;
          while (i <= lastRow)
          {
            ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Add(new NRICgDTAAJson.NRIDTAADtlsJson()
            {
              DTAAamt = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG4_Sheet1.Cells[i, 0].Value))),
              ItemNoincl = Strings.Trim(this.sprSTCG4_Sheet1.Cells[i, 1].Text),
              CountryName = Strings.Trim(this.sprSTCG4_Sheet1.Cells[i, 2].Text),
              CountryCodeExcludingIndia = Strings.Trim(this.sprSTCG4_Sheet1.Cells[i, 3].Text),
              DTAAarticle = Strings.Trim(this.sprSTCG4_Sheet1.Cells[i, 4].Text),
              RateAsPerTreaty = (float) Math.Round(Conversion.Val(this.sprSTCG4_Sheet1.Cells[i, 5].Value), 2),
              TaxRescertifiedFlag = Strings.Left(this.sprSTCG4_Sheet1.Cells[i, 6].Text, 1),
              SecITAct = Strings.Trim(this.sprSTCG4_Sheet1.Cells[i, 7].Text),
              RateAsPerITAct = (float) Math.Round(Conversion.Val(this.sprSTCG4_Sheet1.Cells[i, 8].Value), 2),
              ApplicableRate = (float) Math.Round(Conversion.Val(this.sprSTCG4_Sheet1.Cells[i, 9].Value), 2)
            });
            i = i + 1;
          }
        }
        // These totals come from the form's text boxes, not from the DTAA rows above, so they must
        // already agree with the sheet when this method runs. The inner Math.Round to 0 digits
        // already gives a whole number, and the outer Round leaves it as it is.
        ITR6.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg = Conversions.ToLong(Math.Round(Math.Round(Conversion.Val(this.txtTotalAmtNotTaxUsDTAAStcg.Text), 0)));
        ITR6.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg = Conversions.ToLong(Math.Round(Math.Round(Conversion.Val(this.txtTotalAmtTaxUsDTAAStcg.Text), 0)));
        ITR6.ScheduleCG.ShortTermCapGain.TotalSTCG = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTotalCGSTCG.Text)));
        // The buy-back loss block exists only when the value in txtDividend22f is greater than
        // zero. Otherwise CapitalLossBuyBackShares stays null.
        if (Conversion.Val(this.txtDividend22f.Text) > 0.0)
        {
          ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares = new ShortTermCapGainJSon.CapitalLossBuyBackSharesJson()
          {
            TotalCapitalLossBuyBackShares = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[61, col].Value))),
            CapitalLossBuyBackSharesDtls = new List<ShortTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson>()
          };
          // Rows 62, 63 and 64 each produce exactly one detail entry, so the list always holds
          // three entries in that order. The total comes from row 61.
          i = 62;
          do
          {
            ShortTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson buyBackSharesDtlsJson = new ShortTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson();
            // Each branch fires only on its own row, and only when that row's value is zero or
            // below. A row holding a positive value still adds an entry, but its Rate and Amount
            // keep the defaults of a new object.
            if (i == 62 && Conversion.Val(this.sprSTCG_Sheet1.Cells[62, col].Value) <= 0.0)
            {
              buyBackSharesDtlsJson.Rate = "STL20";
              buyBackSharesDtlsJson.Amount = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[62, col].Value)));
            }
            if (i == 63 && Conversion.Val(this.sprSTCG_Sheet1.Cells[63, col].Value) <= 0.0)
            {
              buyBackSharesDtlsJson.Rate = "STL30";
              buyBackSharesDtlsJson.Amount = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[63, col].Value)));
            }
            if (i == 64 && Conversion.Val(this.sprSTCG_Sheet1.Cells[64, col].Value) <= 0.0)
            {
              buyBackSharesDtlsJson.Rate = "STLAR";
              buyBackSharesDtlsJson.Amount = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSTCG_Sheet1.Cells[64, col].Value)));
            }
            // The entry is added after all three checks have run, so whatever the checks set, the
            // row still contributes one element.
            ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Add(buyBackSharesDtlsJson);
            i = i + 1;
          }
          while (i <= 64);
        }
        // The long-term part is built the same way as the short-term one, starting with a fresh
        // LongTermCapGainJSon. col is set to 4 again, so these reads also use column 4 for the
        // main amounts and column 5 for the second set.
        ITR6.ScheduleCG.LongTermCapGain = new LongTermCapGainJSon();
        col = 4;
        ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild = new LongTermCapGainJSon.SaleofLandBuildJson();
        ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = null;
        // Again, each column from index 4 onward is one property, and a column qualifies when row
        // 4 or row 10 is non-zero. Row 10 on this sheet holds the total deduction rather than the
        // balance, because the long-term rows sit one lower from row 7 on.
        int colCnt1 = this.sprLTCGLand_Sheet1.ColumnCount - 1;
        i = 4;
        while (i <= colCnt1)
        {
          if (Conversion.Val(this.sprLTCGLand_Sheet1.Cells[4, i].Value) != 0.0 | Conversion.Val(this.sprLTCGLand_Sheet1.Cells[10, i].Value) != 0.0)
          {
            if (Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
              ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = new List<LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson>();
            LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson buildDtlsJsOn = new LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
            // The long-term sheet has an extra indexed acquisition cost in row 7, so the later
            // rows are shifted down by one compared with the short-term sheet. For example, the
            // transfer expense is in row 8 on the short-term sheet but row 9 here, and the balance
            // is in row 10 there but row 11 here.
            buildDtlsJsOn.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCGLand_Sheet1.Cells[2, i].Value)));
            buildDtlsJsOn.PropertyValuation = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCGLand_Sheet1.Cells[3, i].Value)));
            buildDtlsJsOn.FullConsideration50C = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCGLand_Sheet1.Cells[4, i].Value)));
            buildDtlsJsOn.AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCGLand_Sheet1.Cells[6, i].Value)));
            buildDtlsJsOn.AquisitCostIndex = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCGLand_Sheet1.Cells[7, i].Value)));
            // The improvement costs are kept as their own list with running totals. Both totals
            // and the serial number start again for every property column, so each property's
            // entries are numbered from 1.
            buildDtlsJsOn.CostOfImprovements = new LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson();
            double totalImproveCost = 0.0;
            double totalIndexImproveCost = 0.0;
            short serialNo = 1;
            buildDtlsJsOn.CostOfImprovements.CostOfImprovementsDtls = new List<LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson>();
            LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson improvementsDtlsJson;
            // There is no row-count guard here. An empty dtLTCG_Improve gives lastRow = -1, the
            // loop body never runs, and the property gets an empty improvement list with totals of
            // 0.
            for (short lastRow = (short) (this.dtLTCG_Improve.Rows.Count - 1), row = 0; row <= lastRow; row++)
            {
              // Rows are matched to properties the same way as on the short-term side, where col1
              // equals the column index minus 3. Here the column name is written in lower case.
              if (Conversion.Val(this.dtLTCG_Improve.Rows[row]["col1"].ToString()) == (double) (i - 3))
              {
                improvementsDtlsJson = new LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson();
                // The serial numbers count only the matching rows. For example, if the rows for
                // property 2 are the second, fifth and sixth rows of the table, they get slno 1, 2
                // and 3.
                improvementsDtlsJson.slno = serialNo;
                improvementsDtlsJson.ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.dtLTCG_Improve.Rows[row]["col2"].ToString())));
                // The improvement date is copied as the raw text of col3, without parsing or
                // reformatting, unlike the purchase and sale dates further down.
                improvementsDtlsJson.ImproveDate = this.dtLTCG_Improve.Rows[row]["col3"].ToString();
                improvementsDtlsJson.CostOfImpIndex = Conversions.ToLong(Math.Round(Conversion.Val(this.dtLTCG_Improve.Rows[row]["col4"].ToString())));
                // The totals add the unrounded values and are rounded only once, after the loop.
                // Two rows of 100.4 therefore produce entries of 100 and 100, while the total is
                // Round(200.8) = 201.
                totalImproveCost += Conversion.Val(this.dtLTCG_Improve.Rows[row]["col2"].ToString());
                totalIndexImproveCost += Conversion.Val(this.dtLTCG_Improve.Rows[row]["col4"].ToString());
                buildDtlsJsOn.CostOfImprovements.CostOfImprovementsDtls.Add(improvementsDtlsJson);
                serialNo = (short) (serialNo + 1);
              }
            }
            buildDtlsJsOn.CostOfImprovements.TotalImprovecost = Conversions.ToLong(Math.Round(totalImproveCost));
            buildDtlsJsOn.CostOfImprovements.TotalindexImprovecost = Conversions.ToLong(Math.Round(totalIndexImproveCost));
            buildDtlsJsOn.ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCGLand_Sheet1.Cells[9, i].Value)));
            buildDtlsJsOn.TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCGLand_Sheet1.Cells[10, i].Value)));
            buildDtlsJsOn.Balance = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCGLand_Sheet1.Cells[11, i].Value)));
            buildDtlsJsOn.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon();
            // The exemption rows follow the same column-matching rule as on the short-term side.
            // ExemptionOrDednUs54 is always created, and its detail list only when dtLTCG_LandDed
            // has rows.
            if (this.dtLTCG_LandDed.Rows.Count > 0)
            {
              buildDtlsJsOn.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
              for (short lastRow = (short) (this.dtLTCG_LandDed.Rows.Count - 1), row = 0; row <= lastRow; row++)
              {
                if (Conversion.Val(this.dtLTCG_LandDed.Rows[row]["col1"].ToString()) == (double) (i - 3))
                {
                  ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson us54DtlsJson = new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                  us54DtlsJson.ExemptionSecCode = this.dtLTCG_LandDed.Rows[row]["col2"].ToString();
                  us54DtlsJson.ExemptionAmount = Conversions.ToLong(Math.Round(Conversion.Val(this.dtLTCG_LandDed.Rows[row]["col3"].ToString())));
                  buildDtlsJsOn.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(us54DtlsJson);
                }
              }
            }
            // The exemption grand total comes from row 12 and the gain from row 13. Both are sheet
            // values, not sums of the detail rows.
            buildDtlsJsOn.ExemptionOrDednUs54.ExemptionGrandTotal = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCGLand_Sheet1.Cells[12, i].Value)));
            buildDtlsJsOn.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCGLand_Sheet1.Cells[13, i].Value)));
            // When dtLTCG_Land has rows, every property gets a transferee block, even one that has
            // no matching buyer row; in that case the list is empty. The buyer identifiers follow
            // the same length rules of 10 and 12 characters.
            if (this.dtLTCG_Land.Rows.Count > 0)
            {
              buildDtlsJsOn.TrnsfImmblPrprty = new TrnsfImmblPrprtyJson();
              if (this.dtLTCG_Land.Rows.Count > 0)
              {
                buildDtlsJsOn.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                for (short lastRow = (short) (this.dtLTCG_Land.Rows.Count - 1), row = 0; row <= lastRow; row++)
                {
                  if (Conversion.Val(this.dtLTCG_Land.Rows[row]["col1"].ToString()) == (double) (i - 3))
                  {
                    TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson prprtyDtlsJson = new TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                    prprtyDtlsJson.NameOfBuyer = this.dtLTCG_Land.Rows[row]["col2"].ToString();
                    if (Strings.Len(this.dtLTCG_Land.Rows[row]["col3"].ToString()) == 10)
                      prprtyDtlsJson.PANofBuyer = this.dtLTCG_Land.Rows[row]["col3"].ToString();
                    if (Strings.Len(this.dtLTCG_Land.Rows[row]["col4"].ToString()) == 12)
                      prprtyDtlsJson.AaadhaarOfBuyer = this.dtLTCG_Land.Rows[row]["col4"].ToString();
                    prprtyDtlsJson.PercentageShare = Conversion.Val(this.dtLTCG_Land.Rows[row]["col5"].ToString());
                    prprtyDtlsJson.Amount = Conversions.ToLong(Math.Round(Conversion.Val(this.dtLTCG_Land.Rows[row]["col6"].ToString())));
                    prprtyDtlsJson.AddressOfProperty = this.dtLTCG_Land.Rows[row]["col7"].ToString();
                    // As on the short-term side, the pin code is converted with Conversions.ToLong
                    // directly, so an empty or non-numeric col8 throws InvalidCastException.
                    prprtyDtlsJson.PinCode = Conversions.ToLong(this.dtLTCG_Land.Rows[row]["col8"].ToString());
                    prprtyDtlsJson.StateCode = TPITRMod1.EncodeState(this.dtLTCG_Land.Rows[row]["col9"].ToString());
                    buildDtlsJsOn.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(prprtyDtlsJson);
                  }
                }
              }
            }
            // Here each date is first checked with Information.IsDate. A cell that does not parse
            // leaves DateofPurchase or DateofSale unset instead of throwing. The dates come from
            // rows 15 and 16, which is one row lower than on the short-term sheet.
            if (Information.IsDate(this.sprLTCGLand_Sheet1.Cells[15, i].Text))
              buildDtlsJsOn.DateofPurchase = Strings.Format(Conversions.ToDate(this.sprLTCGLand_Sheet1.Cells[15, i].Text), "yyyy-MM-dd");
            if (Information.IsDate(this.sprLTCGLand_Sheet1.Cells[16, i].Text))
              buildDtlsJsOn.DateofSale = Strings.Format(Conversions.ToDate(this.sprLTCGLand_Sheet1.Cells[16, i].Text), "yyyy-MM-dd");
            // The property is added only after all its parts are set, so the list order matches
            // the column order on the sheet.
            ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Add(buildDtlsJsOn);
          }
          i = i + 1;
        }
        // These three totals come from text boxes that other form code keeps up to date. This
        // method does not add up the property list to produce them.
        ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprty = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTotalLTCGImmblPrprty.Text)));
        ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyBE = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTotLTCGBF23July.Text)));
        ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyAE = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTotLTCGAF23July.Text)));
        // The two FMV values are read once and shared by both slump-sale objects below. Only the
        // first row of dtLTCG_2a is used, and both values are 0 when the table is empty.
        double fmv11UAEii;
        double fmv11UAEiii;
        if (this.dtLTCG_2a.Rows.Count > 0)
        {
          fmv11UAEii = Conversion.Val(this.dtLTCG_2a.Rows[0]["col1"].ToString());
          fmv11UAEiii = Conversion.Val(this.dtLTCG_2a.Rows[0]["col2"].ToString());
        }
        else
        {
          fmv11UAEii = 0.0;
          fmv11UAEiii = 0.0;
        }
        // The _BE object reads rows 1 to 5 of column 4 and the unsuffixed object reads the same
        // rows from column 5. CapgainonAssets_TOTSlump adds the two raw row-5 values before
        // rounding, so it can differ from the sum of the two rounded figures in the same way as
        // the short-term equity total.
        ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls = new SlumpSaleInLtcgDtlsJson()
        {
          SlumpSaleInLtcg_BE = new SlumpSaleInLtcg_BEJson()
          {
            FMV11UAEii = Conversions.ToLong(Math.Round(fmv11UAEii)),
            FMV11UAEiii = Conversions.ToLong(Math.Round(fmv11UAEiii)),
            FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[1, col].Value))),
            NetWorthOfDivision = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[2, col].Value))),
            SlumpBalance = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[3, col].Value))),
            DeductionUnderSec54 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[4, col].Value))),
            CapgainonAssets_BE = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[5, col].Value)))
          },
          SlumpSaleInLtcg = new SlumpSaleInLtcgJson()
          {
            FMV11UAEii = Conversions.ToLong(Math.Round(fmv11UAEii)),
            FMV11UAEiii = Conversions.ToLong(Math.Round(fmv11UAEiii)),
            FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[1, 5].Value))),
            NetWorthOfDivision = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[2, 5].Value))),
            SlumpBalance = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[3, 5].Value))),
            DeductionUnderSec54 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[4, 5].Value))),
            CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[5, 5].Value)))
          },
          CapgainonAssets_TOTSlump = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[5, col].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[5, 5].Value)))
        };
        // The bond block is filled from rows 7 to 13 of column 4 only, and there is no second,
        // column-5 object for it.
        ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr = new SaleofBondsDebntrJson();
        ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[7, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48 = new DeductSec48JSon();
        ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[9, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[10, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[11, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[12, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[13, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable = new Proviso112ApplicableJson();
        // The section code is a fixed string and is written whether or not the rows below contain
        // any amounts.
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112SectionCode = "22";
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE = new Proviso112ApplicableJson.Proviso112Applicabledtls_BEJson();
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[17, col].Value)));
        // The _BE deductions are in rows 19 to 25 of column 4. The rows alternate between indexed
        // and plain values, for example AquisitCostIndexed in row 19 and AquisitCost in row 20.
        // Row 25 holds a separate total used for the excess computation.
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48 = new Proviso112ApplicableJson.DeductSec48_BEJson()
        {
          AquisitCostIndexed = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[19, col].Value))),
          AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[20, col].Value))),
          ImproveCostIndexed = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[21, col].Value))),
          ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[22, col].Value))),
          ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[23, col].Value))),
          TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[24, col].Value))),
          TotalDednForExcess = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[25, col].Value)))
        };
        // The gain comes from row 26, and the excess gain and the three tax figures from rows 29
        // to 32. Rows 27 and 28 are not read anywhere in this block.
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[26, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssetsForExcess = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[29, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121_20 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[30, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121P_10 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[31, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.ExcessTax = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[32, col].Value)));
        // The unsuffixed counterpart reads column 5 and uses the plain DeductSec48JSon, which has
        // no indexed fields. It therefore takes only rows 20, 22, 23 and 24 for deductions, and
        // row 26 for the balance.
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls = new Proviso112ApplicableJson.Proviso112ApplicabledtlsJson();
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[17, 5].Value)));
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48 = new DeductSec48JSon()
        {
          AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[20, 5].Value))),
          ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[22, 5].Value))),
          ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[23, 5].Value))),
          TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[24, 5].Value)))
        };
        ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[26, 5].Value)));
        // These three amounts for equity shares come from rows 47 to 49 of column 4, and no
        // per-share list is built here. The row-level detail is built separately in Schedule112A
        // at the end of the method.
        ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A = new SaleOfEquityShareUs112AJson();
        ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[47, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferBE = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[48, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferAE = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[49, col].Value)));
        // Rows 51 to 54 of column 4 fill this block directly, one property per row.
        ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48 = new NRIProvisoSec48JSon()
        {
          BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[51, col].Value))),
          LTCGWithoutBenefitTransferBEListDb = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[52, col].Value))),
          LTCGWithoutBenefitTransferBE = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[53, col].Value))),
          LTCGWithoutBenefitTransferAE = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[54, col].Value)))
        };
        // The list always receives exactly one entry, built in the lines that follow. A second
        // list for 115AD is added only under the condition checked further down.
        ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115 = new NRIOnSec112and115JSon()
        {
          NRIOnSec112and115Dtls = new List<NRIOnSec112and115JSon.NRIOnSec112and115DtlsJson>()
        };
        NRIOnSec112and115JSon.NRIOnSec112and115DtlsJson andOnSec112and115DtlsJson = new NRIOnSec112and115JSon.NRIOnSec112and115DtlsJson();
        // A cell in row 57 with no text at all defaults the section code to "21ciii". Any other
        // text is trimmed and used as it is. A cell holding only spaces is not equal to "" here,
        // so it ends up as an empty code after trimming.
        if (Operators.CompareString(this.sprLTCG_Sheet1.Cells[57, col].Text, "", false) == 0)
        {
          andOnSec112and115DtlsJson.SectionCode = "21ciii";
        }
        else
        {
          andOnSec112and115DtlsJson.SectionCode = Strings.Trim(this.sprLTCG_Sheet1.Cells[57, col].Text);
        }
        // The _BE part reads rows 59 to 68 of column 4, with the balance in row 70. Row 64 is not
        // read.
        andOnSec112and115DtlsJson.NRIOnSec112and115Dtls_BE = new NRIOnSec112and115JSon.NRIOnSec112and115Dtls_BEJson()
        {
          FullValueConsdRecvUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[59, col].Value))),
          FairMrktValueUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[60, col].Value))),
          FullValueConsdSec50CA = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[61, col].Value))),
          FullValueConsdOthUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[62, col].Value))),
          FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[63, col].Value))),
          DeductSec48 = new DeductSec48JSon()
          {
            AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[65, col].Value))),
            ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[66, col].Value))),
            ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[67, col].Value))),
            TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[68, col].Value)))
          },
          BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[70, col].Value)))
        };
        // The _AE part repeats the consideration and deduction rows 59 to 68 from column 5.
        andOnSec112and115DtlsJson.NRIOnSec112and115Dtls_AE = new NRIOnSec112and115JSon.NRIOnSec112and115Dtls_AEJson()
        {
          FullValueConsdRecvUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[59, 5].Value))),
          FairMrktValueUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[60, 5].Value))),
          FullValueConsdSec50CA = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[61, 5].Value))),
          FullValueConsdOthUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[62, 5].Value))),
          FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[63, 5].Value))),
          DeductSec48 = new DeductSec48JSon()
          {
            AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[65, 5].Value))),
            ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[66, 5].Value))),
            ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[67, 5].Value))),
            TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[68, 5].Value)))
          },
          BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[71, col].Value)))
        };
        ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.Add(andOnSec112and115DtlsJson);
        // Row 58 of column 4 must hold exactly the value "5ADiii" for the 115AD list to be
        // created. Otherwise NRIOnSec115ADDtls stays null. When the list is created, its single
        // entry reuses the column-4 amounts from rows 59 to 68, and its balance comes from row 72.
        if (Operators.ConditionalCompareObjectEqual(this.sprLTCG_Sheet1.Cells[58, col].Value, (object) "5ADiii", false))
        {
          ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls = new List<NRIOnSec112and115JSon.NRIOnSec115ADDtlsJson>();
          ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls.Add(new NRIOnSec112and115JSon.NRIOnSec115ADDtlsJson()
          {
            SectionCode = "5ADiii",
            FullValueConsdRecvUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[59, col].Value))),
            FairMrktValueUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[60, col].Value))),
            FullValueConsdSec50CA = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[61, col].Value))),
            FullValueConsdOthUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[62, col].Value))),
            FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[63, col].Value))),
            DeductSec48 = new DeductSec48JSon()
            {
              AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[65, col].Value))),
              ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[66, col].Value))),
              ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[67, col].Value))),
              TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[68, col].Value)))
            },
            BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[72, col].Value)))
          });
        }
        // The total comes from row 69. It is a sheet figure, not the sum of the entries built
        // above.
        ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.TotalNRIOnSec112and115 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[69, col].Value)));
        // Rows 87 to 89 of column 4 fill the NRI equity block. These are single amounts, not a
        // list.
        ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A = new NRISaleOfEquityShareUs112AJSon()
        {
          CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[87, col].Value))),
          CapgainonAssetsTransferBE = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[88, col].Value))),
          CapgainonAssetsTransferAE = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[89, col].Value)))
        };
        // Both the _BE and the unsuffixed sale objects read rows 92 to 102. The _BE object uses
        // column 4 and the unsuffixed one column 5, with row 97 skipped. Each starts with an empty
        // ExemptionOrDednUs54, which the lines below fill. The total adds the raw row-104 values
        // of both columns before rounding.
        ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls = new SaleofAssetNADtlsJson()
        {
          SaleofAssetNA_BE = new SaleofAssetNA_BEJson()
          {
            FullValueConsdRecvUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[92, col].Value))),
            FairMrktValueUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[93, col].Value))),
            FullValueConsdSec50CA = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[94, col].Value))),
            FullValueConsdOthUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[95, col].Value))),
            FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[96, col].Value))),
            DeductSec48 = new DeductSec48JSon()
            {
              AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[98, col].Value))),
              ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[99, col].Value))),
              ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[100, col].Value))),
              TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[101, col].Value)))
            },
            BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[102, col].Value))),
            ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon()
          },
          SaleofAssetNA = new SaleofAssetNAJson()
          {
            FullValueConsdRecvUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[92, 5].Value))),
            FairMrktValueUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[93, 5].Value))),
            FullValueConsdSec50CA = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[94, 5].Value))),
            FullValueConsdOthUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[95, 5].Value))),
            FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[96, 5].Value))),
            DeductSec48 = new DeductSec48JSon()
            {
              AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[98, 5].Value))),
              ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[99, 5].Value))),
              ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[100, 5].Value))),
              TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[101, 5].Value)))
            },
            BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[102, 5].Value))),
            ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon()
          },
          TotalCapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[104, col].Value) + Conversion.Val(this.sprLTCG_Sheet1.Cells[104, 5].Value)))
        };
        if (Conversion.Val(this.sprLTCG_Sheet1.Cells[103, col].Value) != 0.0 | Conversion.Val(this.sprLTCG_Sheet1.Cells[103, 5].Value) != 0.0)
        {
          ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
          int lastRow = this.dtLTCG_9dDed.Rows.Count - 1;
          j = 0;
          while (j <= lastRow)
          {
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson()
            {
              ExemptionSecCode = Strings.Trim(this.dtLTCG_9dDed.Rows[j]["Col1"].ToString()),
              ExemptionAmount = Conversions.ToLong(Math.Round(Conversion.Val(this.dtLTCG_9dDed.Rows[j]["Col2"].ToString())))
            });
            j = j + 1;
          }
        }
        ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon();
        // The _BE exemption total comes from row 103 and the gain from row 104, both in column 4.
        ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionGrandTotal = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[103, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[104, col].Value)));
        // The unsuffixed object gets every row of dtLTCG_9dDed whenever the table has rows. No row
        // is filtered, and each section code in Col1 is trimmed.
        if (this.dtLTCG_9dDed.Rows.Count > 0)
        {
          ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
          int lastRow = this.dtLTCG_9dDed.Rows.Count - 1;
          j = 0;
          while (j <= lastRow)
          {
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson()
            {
              ExemptionSecCode = Strings.Trim(this.dtLTCG_9dDed.Rows[j]["Col1"].ToString()),
              ExemptionAmount = Conversions.ToLong(Math.Round(Conversion.Val(this.dtLTCG_9dDed.Rows[j]["Col2"].ToString())))
            });
            j = j + 1;
          }
        }
        // The unsuffixed exemption total and gain come from rows 103 and 104 of column 5, which
        // mirrors the _BE lines above.
        ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[103, 5].Value)));
        ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[104, 5].Value)));
        // The row-107 text is compared case-sensitively. "Yes" gives "Y", and either "NO" or "No"
        // gives "N". Any other text, such as "no" or a blank cell, gives "X". The short-term flag
        // above accepts only "No" for "N".
        string str2 = this.sprLTCG_Sheet1.Cells[107, col].Text;
        if (Operators.CompareString(str2, "Yes", false) == 0)
          ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag = "Y";
        else if (Operators.CompareString(str2, "NO", false) == 0 || Operators.CompareString(str2, "No", false) == 0)
          ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag = "N";
        else
          ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag = "X";
        // This block has the same shape as the short-term unutilised block and adds one field per
        // row. UnutilizedCg stays null when dtLTCG_DeemedInc is empty.
        if (this.dtLTCG_DeemedInc.Rows.Count > 0)
        {
          ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg = new UnutilizedCgJson();
          ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson>();
          for (short lastRow = (short) (this.dtLTCG_DeemedInc.Rows.Count - 1), row = 0; row <= lastRow; row++)
          {
            ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(new UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson()
            {
              PrvYrInWhichAsstTrnsfrd = this.dtLTCG_DeemedInc.Rows[row]["col1"].ToString(),
              SectionClmd = Strings.Trim(this.dtLTCG_DeemedInc.Rows[row]["col2"].ToString()),
              YrInWhichAssetAcq = this.dtLTCG_DeemedInc.Rows[row]["col3"].ToString(),
              AmtUtilized = Conversions.ToLong(Math.Round(Conversion.Val(this.dtLTCG_DeemedInc.Rows[row]["col4"].ToString()))),
              AmtUnutilized = Conversions.ToLong(Math.Round(Conversion.Val(this.dtLTCG_DeemedInc.Rows[row]["col5"].ToString()))),
              DateofWithdrawalBE = Conversions.ToString(Interaction.IIf(Operators.CompareString(this.dtLTCG_DeemedInc.Rows[row]["col6"].ToString(), "Yes", false) == 0, (object) "Y", (object) "N"))
            });
          }
        }
        // The deemed and pass-through amounts come from rows 109 to 120 of column 4, one property
        // per row, without any cross-check against the lists above.
        ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcg = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[109, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferBE = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[110, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferAE = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[111, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[112, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferBE = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[113, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferAE = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[114, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[115, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[116, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A12_5Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[117, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[118, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG12_5Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[119, col].Value)));
        ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[120, col].Value)));
        // This uses the same row walk as the short-term DTAA block, starting at row 0 and stopping
        // at NonEmptyRowCount minus 1. Here, however, ItemNoincl, DTAAarticle and SecITAct are
        // copied without Strings.Trim, so surrounding spaces reach the JSON.
        if (this.sprDeduct9_Sheet1.NonEmptyRowCount > 0)
        {
          ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA = new NRICgDTAAJson();
          ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls = new List<NRICgDTAAJson.NRIDTAADtlsJson>();
          int lastRow = this.sprDeduct9_Sheet1.NonEmptyRowCount - 1;
          j = 0;
          while (j <= lastRow)
          {
            ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Add(new NRICgDTAAJson.NRIDTAADtlsJson()
            {
              DTAAamt = Conversions.ToLong(Math.Round(Conversion.Val(this.sprDeduct9_Sheet1.Cells[j, 0].Value))),
              ItemNoincl = this.sprDeduct9_Sheet1.Cells[j, 1].Text,
              CountryName = Strings.Trim(this.sprDeduct9_Sheet1.Cells[j, 2].Text),
              CountryCodeExcludingIndia = Strings.Trim(this.sprDeduct9_Sheet1.Cells[j, 3].Text),
              DTAAarticle = this.sprDeduct9_Sheet1.Cells[j, 4].Text,
              RateAsPerTreaty = (float) Math.Round(Conversion.Val(this.sprDeduct9_Sheet1.Cells[j, 5].Value), 2),
              TaxRescertifiedFlag = Strings.Left(this.sprDeduct9_Sheet1.Cells[j, 6].Text, 1),
              SecITAct = this.sprDeduct9_Sheet1.Cells[j, 7].Text,
              RateAsPerITAct = (float) Math.Round(Conversion.Val(this.sprDeduct9_Sheet1.Cells[j, 8].Value), 2),
              ApplicableRate = (float) Math.Round(Conversion.Val(this.sprDeduct9_Sheet1.Cells[j, 9].Value), 2)
            });
            j = j + 1;
          }
        }
        // These two DTAA totals come from text boxes. Unlike the short-term pair, they are rounded
        // once.
        ITR6.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTotalAmtNotTaxUsDTAALtcg.Text)));
        ITR6.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTotalAmtTaxUsDTAALtcg.Text)));
        // The long-term buy-back block uses the same test on txtDividend22f as the short-term one,
        // so both blocks appear or are left out together.
        if (Conversion.Val(this.txtDividend22f.Text) > 0.0)
        {
          ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares = new LongTermCapGainJSon.CapitalLossBuyBackSharesJson()
          {
            TotalCapitalLossBuyBackShares = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[122, col].Value))),
            CapitalLossBuyBackSharesDtls = new List<LongTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson>()
          };
          // Only rows 123 and 124 are walked here, so the list always holds two entries. Each gets
          // a Rate and Amount only when its row value is zero or below, and the total comes from
          // row 122.
          i = 123;
          do
          {
            LongTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson buyBackSharesDtlsJson = new LongTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson();
            if (i == 123 && Conversion.Val(this.sprLTCG_Sheet1.Cells[123, col].Value) <= 0.0)
            {
              buyBackSharesDtlsJson.Rate = "LTL10";
              buyBackSharesDtlsJson.Amount = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[123, col].Value)));
            }
            if (i == 124 && Conversion.Val(this.sprLTCG_Sheet1.Cells[124, col].Value) <= 0.0)
            {
              buyBackSharesDtlsJson.Rate = "LTL12_5";
              buyBackSharesDtlsJson.Amount = Conversions.ToLong(Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[124, col].Value)));
            }
            ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Add(buyBackSharesDtlsJson);
            i = i + 1;
          }
          while (i <= 124);
        }
        // These four totals come from text boxes, so the form must have recalculated them before
        // this method runs. The VDA figure is read from txtCGC2 and the chargeable total from
        // txtCGC3.
        ITR6.ScheduleCG.LongTermCapGain.TotalLTCG = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTotalLTCG.Text)));
        ITR6.ScheduleCG.SumOfCGIncm = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTotalCG.Text)));
        ITR6.ScheduleCG.IncmFromVDATrnsf = Conversions.ToLong(Math.Round(Conversion.Val(this.txtCGC2.Text)));
        ITR6.ScheduleCG.IncChargeableHeadCapGain = Conversions.ToLong(Math.Round(Conversion.Val(this.txtCGC3.Text)));
        // DeducClaimInfo is always created. Each of its four claim lists exists only when its
        // sheet has rows, so an empty sheet leaves the matching list null.
        ITR6.ScheduleCG.DeducClaimInfo = new ScheduleCGJSon.DeducClaimInfoJSon();
        // In each row of the 54D sheet, columns 0 and 2 hold dates, columns 1 and 3 hold optional
        // amounts, column 4 holds the amount deducted, column 5 holds the deposit date, and
        // columns 6 and 7 hold the account number and IFSC text.
        if (this.sprCGDeduction54D_Sheet1.NonEmptyRowCount > 0)
        {
          ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson>();
          int lastRow = this.sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1;
          i = 0;
          while (i <= lastRow)
          {
            ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson claimDtlsUs54DjsOn = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson();
            // A date is written only when the cell text passes IsDate, and it is then formatted as
            // yyyy-MM-dd. DateofAcquisition becomes an empty string on failure, while
            // DateofPurchase and DepositDate are simply left unset.
            if (Information.IsDate(this.sprCGDeduction54D_Sheet1.Cells[i, 0].Text))
              claimDtlsUs54DjsOn.DateofAcquisition = Conversions.ToDate(this.sprCGDeduction54D_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
            else
              claimDtlsUs54DjsOn.DateofAcquisition = "";
            // A zero or blank amount leaves CostofNewLandBuilding and AmtDeposited at their
            // default values. AmtDeducted is always assigned, even when it is 0.
            if (Conversion.Val(this.sprCGDeduction54D_Sheet1.Cells[i, 1].Value) != 0.0)
              claimDtlsUs54DjsOn.CostofNewLandBuilding = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGDeduction54D_Sheet1.Cells[i, 1].Value)));
            if (Information.IsDate(this.sprCGDeduction54D_Sheet1.Cells[i, 2].Text))
              claimDtlsUs54DjsOn.DateofPurchase = Conversions.ToDate(this.sprCGDeduction54D_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
            if (Conversion.Val(this.sprCGDeduction54D_Sheet1.Cells[i, 3].Value) != 0.0)
              claimDtlsUs54DjsOn.AmtDeposited = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGDeduction54D_Sheet1.Cells[i, 3].Value)));
            claimDtlsUs54DjsOn.AmtDeducted = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGDeduction54D_Sheet1.Cells[i, 4].Value)));
            if (Information.IsDate(this.sprCGDeduction54D_Sheet1.Cells[i, 5].Text))
              claimDtlsUs54DjsOn.DepositDate = Conversions.ToDate(this.sprCGDeduction54D_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
            // The account number and IFSC are copied as the raw cell text, with no trimming or
            // checking.
            claimDtlsUs54DjsOn.AccountNo = this.sprCGDeduction54D_Sheet1.Cells[i, 6].Text;
            claimDtlsUs54DjsOn.IFSC = this.sprCGDeduction54D_Sheet1.Cells[i, 7].Text;
            ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D.Add(claimDtlsUs54DjsOn);
            i = i + 1;
          }
        }
        // The 54EC sheet has four columns: a transfer date, an optional invested amount, an
        // investment date and the amount deducted. A bad transfer date becomes "", while a bad
        // investment date leaves its property unset.
        if (this.sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0)
        {
          ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson>();
          int lastRow = this.sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
          i = 0;
          while (i <= lastRow)
          {
            ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson claimDtlsUs54EcjsOn = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson();
            if (Information.IsDate(this.sprCGDeduction54EC_Sheet1.Cells[i, 0].Text))
              claimDtlsUs54EcjsOn.DateofTransfer = Conversions.ToDate(this.sprCGDeduction54EC_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
            else
              claimDtlsUs54EcjsOn.DateofTransfer = "";
            if (Conversion.Val(this.sprCGDeduction54EC_Sheet1.Cells[i, 1].Value) != 0.0)
              claimDtlsUs54EcjsOn.AmtInvested = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGDeduction54EC_Sheet1.Cells[i, 1].Value)));
            if (Information.IsDate(this.sprCGDeduction54EC_Sheet1.Cells[i, 2].Text))
              claimDtlsUs54EcjsOn.DateofInvestment = Conversions.ToDate(this.sprCGDeduction54EC_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
            claimDtlsUs54EcjsOn.AmtDeducted = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGDeduction54EC_Sheet1.Cells[i, 3].Value)));
            ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC.Add(claimDtlsUs54EcjsOn);
            i = i + 1;
          }
        }
        // The 54G sheet follows the 54D layout, except that column 1 maps to CostofNewAsset and
        // column 0 is the transfer date.
        if (this.sprCGDeduction54G_Sheet1.NonEmptyRowCount > 0)
        {
          ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson>();
          int lastRow = this.sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1;
          i = 0;
          while (i <= lastRow)
          {
            ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson claimDtlsUs54GjsOn = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson();
            if (Information.IsDate(this.sprCGDeduction54G_Sheet1.Cells[i, 0].Text))
              claimDtlsUs54GjsOn.DateofTransfer = Conversions.ToDate(this.sprCGDeduction54G_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
            else
              claimDtlsUs54GjsOn.DateofTransfer = "";
            if (Conversion.Val(this.sprCGDeduction54G_Sheet1.Cells[i, 1].Value) != 0.0)
              claimDtlsUs54GjsOn.CostofNewAsset = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGDeduction54G_Sheet1.Cells[i, 1].Value)));
            if (Information.IsDate(this.sprCGDeduction54G_Sheet1.Cells[i, 2].Text))
              claimDtlsUs54GjsOn.DateofPurchase = Conversions.ToDate(this.sprCGDeduction54G_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
            if (Conversion.Val(this.sprCGDeduction54G_Sheet1.Cells[i, 3].Value) != 0.0)
              claimDtlsUs54GjsOn.AmtDeposited = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGDeduction54G_Sheet1.Cells[i, 3].Value)));
            claimDtlsUs54GjsOn.AmtDeducted = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGDeduction54G_Sheet1.Cells[i, 4].Value)));
            if (Information.IsDate(this.sprCGDeduction54G_Sheet1.Cells[i, 5].Text))
              claimDtlsUs54GjsOn.DepositDate = Conversions.ToDate(this.sprCGDeduction54G_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
            claimDtlsUs54GjsOn.AccountNo = this.sprCGDeduction54G_Sheet1.Cells[i, 6].Text;
            claimDtlsUs54GjsOn.IFSC = this.sprCGDeduction54G_Sheet1.Cells[i, 7].Text;
            ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G.Add(claimDtlsUs54GjsOn);
            i = i + 1;
          }
        }
        // The 54GA sheet has exactly the same column layout and date and amount rules as the 54G
        // block above, and writes to its own list.
        if (this.sprCGDeduction54GA_Sheet1.NonEmptyRowCount > 0)
        {
          ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson>();
          int lastRow = this.sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1;
          i = 0;
          while (i <= lastRow)
          {
            ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson claimDtlsUs54GajsOn = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson();
            if (Information.IsDate(this.sprCGDeduction54GA_Sheet1.Cells[i, 0].Text))
              claimDtlsUs54GajsOn.DateofTransfer = Conversions.ToDate(this.sprCGDeduction54GA_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
            else
              claimDtlsUs54GajsOn.DateofTransfer = "";
            if (Conversion.Val(this.sprCGDeduction54GA_Sheet1.Cells[i, 1].Value) != 0.0)
              claimDtlsUs54GajsOn.CostofNewAsset = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGDeduction54GA_Sheet1.Cells[i, 1].Value)));
            if (Information.IsDate(this.sprCGDeduction54GA_Sheet1.Cells[i, 2].Text))
              claimDtlsUs54GajsOn.DateofPurchase = Conversions.ToDate(this.sprCGDeduction54GA_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
            if (Conversion.Val(this.sprCGDeduction54GA_Sheet1.Cells[i, 3].Value) != 0.0)
              claimDtlsUs54GajsOn.AmtDeposited = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGDeduction54GA_Sheet1.Cells[i, 3].Value)));
            claimDtlsUs54GajsOn.AmtDeducted = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGDeduction54GA_Sheet1.Cells[i, 4].Value)));
            if (Information.IsDate(this.sprCGDeduction54GA_Sheet1.Cells[i, 5].Text))
              claimDtlsUs54GajsOn.DepositDate = Conversions.ToDate(this.sprCGDeduction54GA_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
            claimDtlsUs54GajsOn.AccountNo = this.sprCGDeduction54GA_Sheet1.Cells[i, 6].Text;
            claimDtlsUs54GajsOn.IFSC = this.sprCGDeduction54GA_Sheet1.Cells[i, 7].Text;
            ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA.Add(claimDtlsUs54GajsOn);
            i = i + 1;
          }
        }
        // The grand total of the deduction claims comes from a text box and is set even when all
        // four lists are null.
        ITR6.ScheduleCG.DeducClaimInfo.TotDeductClaim = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTotalDeductClaim.Text)));
        ITR6.ScheduleCG.CurrYrLosses = new CurrYrLossesJSon();
        // The set-off sheet is a grid. Row 0 holds the current-year losses, rows 1 to 9 hold one
        // gain category each, row 10 holds the totals set off, and row 11 holds the losses still
        // remaining. Columns 3 to 7 are short-term loss kinds and columns 8 to 11 long-term ones.
        // Column 2 holds the income and column 12 the gain after set-off.
        ITR6.ScheduleCG.CurrYrLosses.InLossSetOff = new Inlosssetoff()
        {
          StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value))),
          StclSetoff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value))),
          StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value))),
          StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value))),
          StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value))),
          LtclSetOff10Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value))),
          LtclSetOff12_5Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value))),
          LtclSetOff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value))),
          LtclSetOffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value)))
        };
        // Each category object reads the income from column 2 and the gain from column 12 of its
        // own row. The set of loss columns it reads varies from row to row, so keep this mapping
        // when editing; for example, row 1 reads columns 4 to 7 but not column 3.
        ITR6.ScheduleCG.CurrYrLosses.InStcg15Per = new Instcg15per()
        {
          CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Value))),
          StclSetoff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value))),
          StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value))),
          StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value))),
          StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value))),
          CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value)))
        };
        ITR6.ScheduleCG.CurrYrLosses.InStcg20Per = new Instcg20per()
        {
          CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Value))),
          StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value))),
          StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value))),
          StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value))),
          StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value))),
          CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value)))
        };
        ITR6.ScheduleCG.CurrYrLosses.InStcg30Per = new Instcg30per()
        {
          CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Value))),
          StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value))),
          StclSetoff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value))),
          StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value))),
          StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value))),
          CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value)))
        };
        ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate = new Instcgapprate()
        {
          CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Value))),
          StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value))),
          StclSetoff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value))),
          StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value))),
          StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value))),
          CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value)))
        };
        ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate = new Instcgdtaarate()
        {
          CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Value))),
          StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value))),
          StclSetoff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value))),
          StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value))),
          StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value))),
          CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value)))
        };
        // The long-term category rows (6 to 9) read the short-term loss columns 3 to 7 as well as
        // the long-term columns. This means short-term losses can appear against long-term gains.
        ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per = new Inltcg10per()
        {
          CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Value))),
          StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value))),
          StclSetoff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value))),
          StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value))),
          StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value))),
          StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value))),
          LtclSetOff12_5Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value))),
          LtclSetOff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value))),
          LtclSetOffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value))),
          CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value)))
        };
        ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per = new Inltcg12_5per()
        {
          CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Value))),
          StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value))),
          StclSetoff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value))),
          StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value))),
          StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value))),
          StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value))),
          LtclSetOff10Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value))),
          LtclSetOff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value))),
          LtclSetOffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value))),
          CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value)))
        };
        ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per = new Inltcg20per()
        {
          CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Value))),
          StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value))),
          StclSetoff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value))),
          StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value))),
          StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value))),
          StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value))),
          LtclSetOff10Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value))),
          LtclSetOff12_5Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value))),
          LtclSetOffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value))),
          CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value)))
        };
        ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate = new Inltcgdtaarate()
        {
          CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value))),
          StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value))),
          StclSetoff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value))),
          StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value))),
          StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value))),
          StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value))),
          LtclSetOff10Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value))),
          LtclSetOff12_5Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value))),
          CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value)))
        };
        // This assignment runs after the object initializer, so LtclSetOff10Per ends up with the
        // value from column 9. The value set from column 8 inside the initializer is replaced.
        ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value)));
        // The totals set off come from row 10 and the losses still remaining from row 11. Both
        // read columns 3 to 11, which matches the layout of row 0.
        ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff = new Totlosssetoff()
        {
          StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[10, 3].Value))),
          StclSetoff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[10, 4].Value))),
          StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[10, 5].Value))),
          StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[10, 6].Value))),
          StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[10, 7].Value))),
          LtclSetOff10Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[10, 8].Value))),
          LtclSetOff12_5Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[10, 9].Value))),
          LtclSetOff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[10, 10].Value))),
          LtclSetOffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[10, 11].Value)))
        };
        ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff = new Lossremainsetoff()
        {
          StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value))),
          StclSetoff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value))),
          StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value))),
          StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value))),
          StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 7].Value))),
          LtclSetOff10Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value))),
          LtclSetOff12_5Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value))),
          LtclSetOff20Per = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value))),
          LtclSetOffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[11, 11].Value)))
        };
        // The accrual sheet has one row per gain category, rows 0 to 9, and five period columns, 1
        // to 5. Each column feeds the matching DateRange field of the same name order. Column 0 is
        // not read. The DateRange classes differ between categories but share these five fields.
        ITR6.ScheduleCG.AccruOrRecOfCG = new AccruOrRecOfCGJSon()
        {
          ShortTermUnder15Per = new Shorttermunder15per()
          {
            DateRange = new Daterange()
            {
              Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[0, 1].Value))),
              Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[0, 2].Value))),
              Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[0, 3].Value))),
              Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[0, 4].Value))),
              Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[0, 5].Value)))
            }
          },
          ShortTermUnder20Per = new Shorttermunder20per()
          {
            DateRange = new Daterange()
            {
              Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[1, 1].Value))),
              Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[1, 2].Value))),
              Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[1, 3].Value))),
              Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[1, 4].Value))),
              Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[1, 5].Value)))
            }
          },
          ShortTermUnder30Per = new Shorttermunder30per()
          {
            DateRange = new Daterange1()
            {
              Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[2, 1].Value))),
              Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[2, 2].Value))),
              Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[2, 3].Value))),
              Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[2, 4].Value))),
              Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[2, 5].Value)))
            }
          },
          ShortTermUnderAppRate = new Shorttermunderapprate()
          {
            DateRange = new Daterange2()
            {
              Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[3, 1].Value))),
              Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[3, 2].Value))),
              Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[3, 3].Value))),
              Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[3, 4].Value))),
              Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[3, 5].Value)))
            }
          },
          ShortTermUnderDTAARate = new Shorttermunderdtaarate()
          {
            DateRange = new Daterange3()
            {
              Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[4, 1].Value))),
              Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[4, 2].Value))),
              Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[4, 3].Value))),
              Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[4, 4].Value))),
              Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[4, 5].Value)))
            }
          },
          LongTermUnder10Per = new Longtermunder10per()
          {
            DateRange = new Daterange4()
            {
              Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[5, 1].Value))),
              Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[5, 2].Value))),
              Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[5, 3].Value))),
              Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[5, 4].Value))),
              Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[5, 5].Value)))
            }
          },
          LongTermUnder12_5Per = new Longtermunder12_5per()
          {
            DateRange = new Daterange()
            {
              Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[6, 1].Value))),
              Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[6, 2].Value))),
              Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[6, 3].Value))),
              Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[6, 4].Value))),
              Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[6, 5].Value)))
            }
          },
          LongTermUnder20Per = new Longtermunder20per()
          {
            DateRange = new Daterange5()
            {
              Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[7, 1].Value))),
              Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[7, 2].Value))),
              Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[7, 3].Value))),
              Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[7, 4].Value))),
              Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[7, 5].Value)))
            }
          },
          LongTermUnderDTAARate = new Longtermunderdtaarate()
          {
            DateRange = new Daterange6()
            {
              Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[8, 1].Value))),
              Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[8, 2].Value))),
              Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[8, 3].Value))),
              Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[8, 4].Value))),
              Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[8, 5].Value)))
            }
          },
          VDATrnsfGainsUnder30Per = new VDATrnsfGainsUnder30Per()
          {
            DateRange = new Daterange7()
            {
              Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[9, 1].Value))),
              Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[9, 2].Value))),
              Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[9, 3].Value))),
              Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[9, 4].Value))),
              Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[9, 5].Value)))
            }
          }
        };
        // Schedule112A is built only when its sheet has filled rows. When the sheet is empty,
        // ITR6.Schedule112A keeps whatever value it had on entry.
        if (this.sprCG112A_Sheet1.NonEmptyRowCount > 0)
        {
          ITR6.Schedule112A = new Schedule112AJSon();
          ITR6.Schedule112A.Schedule112ADtls = new List<Schedule112ADtlsJSon>();
          int lastRow = this.sprCG112A_Sheet1.NonEmptyRowCount - 1;
          i = 0;
          while (i <= lastRow)
          {
            Schedule112ADtlsJSon dtls112A = new Schedule112ADtlsJSon();
            // The first two columns are taken from the cell Value through Conversions.ToString,
            // not from the displayed Text. The ISIN and name columns use the displayed Text.
            dtls112A.ShareOnOrBefore = Conversions.ToString(this.sprCG112A_Sheet1.Cells[i, 0].Value);
            dtls112A.ShareTransferredOnOrBefore = Conversions.ToString(this.sprCG112A_Sheet1.Cells[i, 1].Value);
            dtls112A.ISINCode = this.sprCG112A_Sheet1.Cells[i, 2].Text;
            dtls112A.ShareUnitName = this.sprCG112A_Sheet1.Cells[i, 3].Text;
            // For rows whose column-0 value equals "AE", the unit count and per-unit price are not
            // assigned and keep their defaults. All other rows, including those with a blank
            // column 0, get both values.
            if (Operators.ConditionalCompareObjectNotEqual(this.sprCG112A_Sheet1.Cells[i, 0].Value, (object) "AE", false))
            {
              dtls112A.NumSharesUnits = Conversion.Val(this.sprCG112A_Sheet1.Cells[i, 4].Value);
              dtls112A.SalePricePerShareUnit = Conversion.Val(this.sprCG112A_Sheet1.Cells[i, 5].Value);
            }
            dtls112A.TotSaleValue = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[i, 6].Value)));
            dtls112A.CostAcqWithoutIndx = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[i, 7].Value)));
            // The acquisition cost, the fair value per unit and the transfer expenses stay doubles
            // without rounding. This keeps fractional values such as a per-unit price of 152.35.
            // The other amounts are rounded to whole numbers.
            dtls112A.AcquisitionCost = Conversion.Val(this.sprCG112A_Sheet1.Cells[i, 8].Value);
            dtls112A.LTCGBeforelower6and11 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[i, 9].Value)));
            dtls112A.FairMktValuePerShareunit = Conversion.Val(this.sprCG112A_Sheet1.Cells[i, 10].Value);
            dtls112A.TotFairMktValueCapAst = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[i, 11].Value)));
            dtls112A.ExpExclCnctTransfer = Conversion.Val(this.sprCG112A_Sheet1.Cells[i, 12].Value);
            dtls112A.TotalDeductions = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[i, 13].Value)));
            dtls112A.Balance = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCG112A_Sheet1.Cells[i, 14].Value)));
            ITR6.Schedule112A.Schedule112ADtls.Add(dtls112A);
            i = i + 1;
          }
          // The schedule totals come from text boxes and are not summed from the rows above, so
          // they must already match the sheet.
          ITR6.Schedule112A.SaleValue112A = Conversions.ToLong(Math.Round(Conversion.Val(this.txtSaleValue112A.Text)));
          ITR6.Schedule112A.CostAcqWithoutIndx112A = Conversions.ToLong(Math.Round(Conversion.Val(this.txtCostAcqWithoutIndx112A.Text)));
          ITR6.Schedule112A.AcquisitionCost112A = Conversions.ToLong(Math.Round(Conversion.Val(this.txtAcquisitionCost112A.Text)));
          ITR6.Schedule112A.LTCGBeforelowerB1B2112A = Conversions.ToLong(Math.Round(Conversion.Val(this.txtLTCGBeforelowerB1B2112A.Text)));
          ITR6.Schedule112A.FairMktValueCapAst112A = Conversions.ToLong(Math.Round(Conversion.Val(this.txtFairMktValueCapAst112A.Text)));
          ITR6.Schedule112A.ExpExclCnctTransfer112A = Conversions.ToLong(Math.Round(Conversion.Val(this.txtExpExclCnctTransfer112A.Text)));
          ITR6.Schedule112A.Deductions112A = Conversions.ToLong(Math.Round(Conversion.Val(this.txtDeductions112A.Text)));
          ITR6.Schedule112A.Balance112A = Conversions.ToLong(Math.Round(Conversion.Val(this.txtBalance112A.Text)));
          ITR6.Schedule112A.Balance112ABE = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTot112ABef23July.Text)));
          ITR6.Schedule112A.Balance112AAE = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTot112AAft23July.Text)));
          ITR6.Schedule112A.TotalBalance112A = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTot112A.Text)));
        }
        // When the 115AD sheet is empty, the method returns here and leaves ITR6.Schedule115AD
        // exactly as it was on entry. Nothing else follows this block.
        if (this.sprCG115AD_Sheet1.NonEmptyRowCount <= 0)
          return;
        // The 115AD schedule uses the same fifteen-column row layout as Schedule112A. It maps the
        // columns to fields the same way, including the exception for "AE" rows.
        ITR6.Schedule115AD = new Schedule115ADJSon();
        ITR6.Schedule115AD.Schedule115ADDtls = new List<Schedule115ADDtlsJSon>();
        int lastRow115AD = this.sprCG115AD_Sheet1.NonEmptyRowCount - 1;
        i = 0;
        while (i <= lastRow115AD)
        {
          Schedule115ADDtlsJSon dtls115AD = new Schedule115ADDtlsJSon();
          dtls115AD.ShareOnOrBefore = Conversions.ToString(this.sprCG115AD_Sheet1.Cells[i, 0].Value);
          dtls115AD.ShareTransferredOnOrBefore = Conversions.ToString(this.sprCG115AD_Sheet1.Cells[i, 1].Value);
          dtls115AD.ISINCode = this.sprCG115AD_Sheet1.Cells[i, 2].Text;
          dtls115AD.ShareUnitName = this.sprCG115AD_Sheet1.Cells[i, 3].Text;
          // As in the 112A loop, a column-0 value equal to "AE" skips the unit count and per-unit
          // price. Those two properties then keep their defaults.
          if (Operators.ConditionalCompareObjectNotEqual(this.sprCG115AD_Sheet1.Cells[i, 0].Value, (object) "AE", false))
          {
            dtls115AD.NumSharesUnits = Conversion.Val(this.sprCG115AD_Sheet1.Cells[i, 4].Value);
            dtls115AD.SalePricePerShareUnit = Conversion.Val(this.sprCG115AD_Sheet1.Cells[i, 5].Value);
          }
          dtls115AD.TotSaleValue = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCG115AD_Sheet1.Cells[i, 6].Value)));
          dtls115AD.CostAcqWithoutIndx = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCG115AD_Sheet1.Cells[i, 7].Value)));
          // The acquisition cost, the fair value per unit and the transfer expenses again keep
          // their fractions as doubles. The totals and balances are rounded to long.
          dtls115AD.AcquisitionCost = Conversion.Val(this.sprCG115AD_Sheet1.Cells[i, 8].Value);
          dtls115AD.LTCGBeforelower6and11 = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCG115AD_Sheet1.Cells[i, 9].Value)));
          dtls115AD.FairMktValuePerShareunit = Conversion.Val(this.sprCG115AD_Sheet1.Cells[i, 10].Value);
          dtls115AD.TotFairMktValueCapAst = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCG115AD_Sheet1.Cells[i, 11].Value)));
          dtls115AD.ExpExclCnctTransfer = Conversion.Val(this.sprCG115AD_Sheet1.Cells[i, 12].Value);
          dtls115AD.TotalDeductions = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCG115AD_Sheet1.Cells[i, 13].Value)));
          dtls115AD.Balance = Conversions.ToLong(Math.Round(Conversion.Val(this.sprCG115AD_Sheet1.Cells[i, 14].Value)));
          ITR6.Schedule115AD.Schedule115ADDtls.Add(dtls115AD);
          i = i + 1;
        }
        // The 115AD totals also come straight from text boxes, so they must match the rows already
        // written.
        ITR6.Schedule115AD.SaleValue115AD = Conversions.ToLong(Math.Round(Conversion.Val(this.txtSaleValue115AD.Text)));
        ITR6.Schedule115AD.CostAcqWithoutIndx115AD = Conversions.ToLong(Math.Round(Conversion.Val(this.txtCostAcqWithoutIndx115AD.Text)));
        ITR6.Schedule115AD.AcquisitionCost115AD = Conversions.ToLong(Math.Round(Conversion.Val(this.txtAcquisitionCost115AD.Text)));
        ITR6.Schedule115AD.LTCGBeforelowerB1B2115AD = Conversions.ToLong(Math.Round(Conversion.Val(this.txtLTCGBeforelowerB1B2115AD.Text)));
        ITR6.Schedule115AD.FairMktValueCapAst115AD = Conversions.ToLong(Math.Round(Conversion.Val(this.txtFairMktValueCapAst115AD.Text)));
        ITR6.Schedule115AD.ExpExclCnctTransfer115AD = Conversions.ToLong(Math.Round(Conversion.Val(this.txtExpExclCnctTransfer115AD.Text)));
        ITR6.Schedule115AD.Deductions115AD = Conversions.ToLong(Math.Round(Conversion.Val(this.txtDeductions115AD.Text)));
        ITR6.Schedule115AD.Balance115AD = Conversions.ToLong(Math.Round(Conversion.Val(this.txtBalance115AD.Text)));
        ITR6.Schedule115AD.Balance115ADBE = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTot115ADBef23July.Text)));
        ITR6.Schedule115AD.Balance115ADAE = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTot115ADAft23July.Text)));
        ITR6.Schedule115AD.TotalBalance115AD = Conversions.ToLong(Math.Round(Conversion.Val(this.txtTot115AD.Text)));
      }
    }

  }
}
