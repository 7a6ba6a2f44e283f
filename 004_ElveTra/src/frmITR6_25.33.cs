/*
 * Fills the PARTA_BSIndAS branch of an ITR6 object, a nested tree of equity, liabilities and
 * assets, from two fixed-layout grid sheets and one DataTable. Each amount is read from column 6
 * of a known row on sprBSLiability_Sheet1 or sprBSAsset_Sheet1, parsed with Conversion.Val,
 * rounded and stored as a long. Sections that allow free-form "others" lines get a list built from
 * dtBSIAS: a row is taken when its Header equals the Tag in column 5 of that section's sheet row
 * and its AccountType is exactly "IASBS". The sheet row numbers are hard-coded positions, so the
 * sheet layout and this mapping must change together. The one value not taken from a sheet is
 * TotalAssets, which is read from a text box.
 */
#nullable disable
using System;
using System.Collections.Generic;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR6_25MainJson.ITRJSon;

namespace ElveTra;

public partial class frmITR6_25 : Form
{
  /// <summary>
  /// Rebuilds ITR6.PARTA_BSIndAS from scratch on every call, so lists from an earlier call are
  /// discarded rather than appended to. dtBSIAS must be non-null. Its rows are read by the column
  /// names Header, AccountType, Discription and Amount, so a missing column throws on the first row
  /// read. With an empty table, no column is read and every "others" list is left unassigned. Any
  /// exception part way through leaves a half-filled tree already attached to ITR6, because the new
  /// root is assigned before any cell is read.
  /// </summary>
  private void GeneratePARTA_BS_IAS(
    ref ITR6_25MainJson.ITRJSon.ITR6JSon ITR6,
    DataTable dtBSIAS)
  {
    // Each parent object is created on the line before its fields are written, and the assignments
    // below rely on that order. Moving a field write above the line that creates its parent makes
    // it dereference whatever the parent property held, which may be null.
    ITR6.PARTA_BSIndAS = new PARTA_BSIndASJSon();
    ITR6.PARTA_BSIndAS.EquityAndLiablities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS();
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS();
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.EquityShareCapitalIAS();
    // Every scalar field uses this same chain. The cell value is passed on as an object,
    // Conversion.Val parses it as a double, Math.Round rounds it to even, and a checked cast turns
    // it into a long. For text cells, "1234.5" becomes 1234, "1235.5" becomes 1236 and an empty
    // string becomes 0. Val stops at the first character it cannot read, so "12,500" becomes 12,
    // and it only takes a period as the decimal point. A value outside the long range throws
    // OverflowException and ends the whole method.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.Authorised = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[2, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.IssuedSubsPaidUp = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[3, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.SubscribedNotFullyPaid = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[4, 6].Value))));
    // The share-capital total is read from its own sheet row (row 5). It is not computed from rows
    // 2 to 4, so nothing here checks that the parts add up to it.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.TotShareCapital = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[5, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS();
    // Rows 6 and 7 of the liability sheet are not read at all. Every mapping is a fixed row
    // number, so inserting or removing a sheet row shifts every later field onto the wrong value
    // without any error.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.CapRedempResr = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[8, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.DebunRedResr = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[9, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.ShareOptOSAmount = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[10, 6].Value))));
    // Delays creating OtherResrvDtls until the first matching row. If no row matches, this method
    // never assigns the list, and the property keeps whatever the freshly constructed
    // OtherEquityReservIAS holds.
    bool hasOtherReserves = false;
    // Convert.ToInt16 caps the last index at 32767, so a table with more than 32768 rows throws
    // OverflowException here. With zero rows the bound is -1 and the loop body never runs.
    int lastReserveRow = (int) Convert.ToInt16(dtBSIAS.Rows.Count - 1);
    for (short index = 0; (int) index <= lastReserveRow; ++index)
    {
      // A row is taken only when both tests pass. Its Header text must equal the Tag of column 5
      // in sheet row 11, compared as binary and so case-sensitive. Its AccountType must be exactly
      // "IASBS". AndObject evaluates both operands, with no short-circuit. For example, a row
      // whose AccountType is "iasbs" or "IASBS " is skipped, even when its Header matches.
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[(int) index]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[11, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[(int) index]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasOtherReserves)
        {
          // Created once, on the first match, so that later matches in the same scan add to the
          // same list.
          ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson>();
          hasOtherReserves = true;
        }
        PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson resrvDtlsJson = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS.OtherResrvDtlsJson();
        // The column name is spelled "Discription" in the table. A DBNull cell gives an empty
        // description, because DBNull's ToString returns an empty string.
        resrvDtlsJson.OthersDesc = dtBSIAS.Rows[(int) index]["Discription"].ToString();
        // Each detail amount is rounded on its own. Rows of 100.5 and 200.5 become 100 and 200, so
        // the list sums to 300. The OthersTotal set below comes from the sheet and is not compared
        // with that sum. A DBNull amount becomes 0.
        resrvDtlsJson.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[(int) index]["Amount"].ToString())));
        // Items keep the DataTable's row order, and duplicate rows are added as separate entries.
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls.Add(resrvDtlsJson);
      }
    }
    // The total for the reserve details is read from column 6 of the same sheet row (row 11) whose
    // column-5 Tag selected the detail rows. Moving the Tag or the amount to another row without
    // moving the other splits the list from its total.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OthersTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[11, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalOtherResrv = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[12, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.RetainedEarngs = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[13, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotResrNRetEar = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[14, 6].Value))));
    // These reserve and equity totals are read directly from rows 12 to 15 and are not derived
    // from the fields above them.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalEquity = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[15, 6].Value))));
    // Starts the liabilities half of the tree, which is still read from the liability sheet. Rows
    // 16 to 20 are not read.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS();
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS();
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS();
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.BondsDebenturesIAS();
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.ForeignCurrency = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[21, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Rupee = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[22, 6].Value))));
    // The bonds total (row 23) is taken as entered rather than computed as foreign currency plus
    // rupee.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Total = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[23, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.TermLoansIAS();
    // Row 24 is skipped and term loans begin at row 25. Row 26 is also not read, because the
    // rupee-loan breakdown starts at row 27.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.ForeignCurrency = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[25, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.FinancialLiabilitiesIAS.TermLoansIAS.RupeeLoansIAS();
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromBanks = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[27, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromOthers = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[28, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.Total = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[29, 6].Value))));
    // The term-loan total (row 30) is read from the sheet. It is not summed from the
    // foreign-currency and rupee-loan figures.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.TotalTermLoans = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[30, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.DeferredPymtLiabilities = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[31, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.Deposits = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[32, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[33, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LongTermMaturities = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[34, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LiabilityComp = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[35, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherLoans = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[36, 6].Value))));
    // The long-term borrowings total (row 37) is taken as entered. It sits between the loan rows
    // and the trade payables row, so this order follows the sheet rather than the totals.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TotalLTBorrowings = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[37, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TradePayables = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[38, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherFinancialLiab = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[39, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS();
    // Row 40 is not read. Employee-benefit provisions are in row 41, and row 42 is the provisions
    // "others" row used by the scan below.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.ProvEmpBenefits = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[41, 6].Value))));
    // Same scan as for the reserves, but this time keyed on the Tag in column 5 of row 42. dtBSIAS
    // is searched from the start for each of the fourteen "others" sections, so the total work
    // grows with sections times rows.
    bool hasNonCurrProvisions = false;
    int lastNonCurrProvisionRow = (int) Convert.ToInt16(dtBSIAS.Rows.Count - 1);
    for (short index = 0; (int) index <= lastNonCurrProvisionRow; ++index)
    {
      // The Tag of row 42 decides which table rows count as non-current provisions. If two
      // sections' Tags held the same value, the same table row would be added to both lists.
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[(int) index]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[42, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[(int) index]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasNonCurrProvisions)
        {
          // As with the reserves, the list is left unassigned when no row matches the row-42 Tag.
          ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson>();
          hasNonCurrProvisions = true;
        }
        PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson provisionsJson = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS.OthersProvisionsJson();
        provisionsJson.OthersDesc = dtBSIAS.Rows[(int) index]["Discription"].ToString();
        provisionsJson.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[(int) index]["Amount"].ToString())));
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions.Add(provisionsJson);
      }
    }
    // The provisions "others" total comes from row 42, column 6, and the overall provisions total
    // from row 43. Neither is checked against the list.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[42, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.TotalProvisions = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[43, 6].Value))));
    // Deferred tax sits directly on NonCurrLiabilities, read from row 44, outside the provisions
    // object.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.DefrdTaxCurrLiabilites = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[44, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS();
    // Row 45 is not read. Advances come from row 46, and row 47 is this group's "others" row.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.Advances = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[46, 6].Value))));
    bool hasOtherNonCurrLiab = false;
    // Unlike the other scans, this one keeps an int bound with checked arithmetic, so it has no
    // 32767-row limit. It also counts with the form field this.i instead of a local variable, so
    // this.i is left equal to dtBSIAS.Rows.Count after the method returns, and 0 for an empty
    // table.
    int lastNonCurrLiabRow = checked (dtBSIAS.Rows.Count - 1);
    for (this.i = 0; this.i <= lastNonCurrLiabRow; this.i = checked (this.i + 1))
    {
      // The match uses the Tag of row 47, with the same case-sensitive Header and "IASBS" tests as
      // the other scans.
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[this.i]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[47, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[this.i]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasOtherNonCurrLiab)
        {
          // The list is created only once a row matches the row-47 Tag. With no match,
          // OthersNonCurrLiab is not assigned here.
          ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS>();
          hasOtherNonCurrLiab = true;
        }
        PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS nonCurrLiabIas = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS.OthersNonCurrLiabIAS();
        nonCurrLiabIas.OthersDesc = dtBSIAS.Rows[this.i]["Discription"].ToString();
        nonCurrLiabIas.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[this.i]["Amount"].ToString())));
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab.Add(nonCurrLiabIas);
      }
    }
    // The "others" total (row 47) and the group total (row 48) are both read from the sheet.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[47, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.TotalOthNonCurrLiab = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[48, 6].Value))));
    // The non-current liabilities total (row 49) is read as entered and is not rebuilt from the
    // groups above.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.TotalNonCurrLiab = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[49, 6].Value))));
    // Current liabilities start here. Rows 50 to 53 of the liability sheet are not read, and loans
    // repayable on demand begin at row 54.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS();
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS();
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.LoansRepaybleOnDemandIAS();
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FromBanks = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[54, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FrmOtherParties = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[55, 6].Value))));
    // This total (row 56) is read directly. It is not computed as the bank loans plus the loans
    // from other parties.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[56, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansFrmRelatedParties = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[57, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.Deposits = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[58, 6].Value))));
    // Scan for other current borrowings, keyed on the Tag of row 59. It works like the reserves
    // scan, including the Int16 row limit.
    bool hasOtherBorrowings = false;
    int lastBorrowingRow = (int) Convert.ToInt16(dtBSIAS.Rows.Count - 1);
    for (short index = 0; (int) index <= lastBorrowingRow; ++index)
    {
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[(int) index]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[59, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[(int) index]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasOtherBorrowings)
        {
          // Filled only when at least one "IASBS" row carries the row-59 Header. Otherwise
          // BrwngOtherLoans stays as constructed.
          ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS>();
          hasOtherBorrowings = true;
        }
        PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS brwngOtherLoansIas = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS.BrwngOtherLoansIAS();
        brwngOtherLoansIas.OthersDesc = dtBSIAS.Rows[(int) index]["Discription"].ToString();
        brwngOtherLoansIas.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[(int) index]["Amount"].ToString())));
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans.Add(brwngOtherLoansIas);
      }
    }
    // The borrowings "others" total is row 59, column 6, and the borrowings total is row 60. Trade
    // payables follow in row 61, on the same object.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.OthersTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[59, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TotalBorrowings = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[60, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TradePayables = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[61, 6].Value))));
    // Row 62 is skipped. The other financial liabilities are read from rows 63 to 69, and row 70
    // is their "others" row.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS();
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatOnLTDebt = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[63, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatFinanceOblg = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[64, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AccrInterest = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[65, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidDividend = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[66, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AppMonyRecvdAllotSecurities = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[67, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatDeposits = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[68, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatureDebenture = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[69, 6].Value))));
    // Scan for other payables, keyed on the Tag of row 70.
    bool hasOtherPayables = false;
    int lastPayableRow = (int) Convert.ToInt16(dtBSIAS.Rows.Count - 1);
    for (short index = 0; (int) index <= lastPayableRow; ++index)
    {
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[(int) index]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[70, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[(int) index]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasOtherPayables)
        {
          // Created on the first row whose Header matches the row-70 Tag, so OthPayables is
          // assigned only when such a row exists.
          ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS>();
          hasOtherPayables = true;
        }
        PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS othPayablesIas = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS.OthPayablesIAS();
        othPayablesIas.OthersDesc = dtBSIAS.Rows[(int) index]["Discription"].ToString();
        othPayablesIas.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[(int) index]["Amount"].ToString())));
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables.Add(othPayablesIas);
      }
    }
    // The payables "others" total is row 70. Row 71 is the other-financial-liabilities total and
    // row 72 the total of all financial liabilities, and each is taken as entered.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthersTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[70, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.TotOthFinancialLiab = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[71, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TottalFinancialLiab = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[72, 6].Value))));
    // Row 73 is not read. Revenue received in advance is row 74, and rows 75 and 76 each drive
    // their own detail list.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS();
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.RevenueRecvdAdvance = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[74, 6].Value))));
    // First of two scans that fill lists on the same OtherCuurLiabilities object. This one is
    // keyed on the Tag of row 75 and fills OtherAdvance.
    bool hasOtherAdvances = false;
    int lastAdvanceRow = (int) Convert.ToInt16(dtBSIAS.Rows.Count - 1);
    for (short index = 0; (int) index <= lastAdvanceRow; ++index)
    {
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[(int) index]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[75, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[(int) index]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasOtherAdvances)
        {
          // Assigned only when a row matches the row-75 Tag.
          ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS>();
          hasOtherAdvances = true;
        }
        PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS otherAdvanceIas = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OtherAdvanceIAS();
        otherAdvanceIas.OthersDesc = dtBSIAS.Rows[(int) index]["Discription"].ToString();
        otherAdvanceIas.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[(int) index]["Amount"].ToString())));
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance.Add(otherAdvanceIas);
      }
    }
    // This total goes to OthersAdvTotal, not OthersTotal, and is read from row 75, column 6. The
    // second list's total below uses OthersTotal.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersAdvTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[75, 6].Value))));
    // Second scan on the same parent, keyed on the Tag of row 76 and filling the Others list.
    // Which of the two lists a table row joins depends only on which Tag its Header equals.
    bool hasOtherCurrLiab = false;
    int lastCurrLiabRow = (int) Convert.ToInt16(dtBSIAS.Rows.Count - 1);
    for (short index = 0; (int) index <= lastCurrLiabRow; ++index)
    {
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[(int) index]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[76, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[(int) index]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasOtherCurrLiab)
        {
          // Created on the first row matching the row-76 Tag. With no match, Others stays as the
          // parent was constructed.
          ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS>();
          hasOtherCurrLiab = true;
        }
        PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS othersIas = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS.OthersIAS();
        othersIas.OthersDesc = dtBSIAS.Rows[(int) index]["Discription"].ToString();
        othersIas.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[(int) index]["Amount"].ToString())));
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others.Add(othersIas);
      }
    }
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[76, 6].Value))));
    // The total of other current liabilities (row 77) is read directly and is not the sum of row
    // 74 and the two "others" totals.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.TotalOthCurrLiab = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[77, 6].Value))));
    // The property and type names are spelled Provosions here, unlike the non-current Provisions,
    // and code that reads the tree must use them as spelled. Row 78 is not read.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS();
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.ProvosionEmpBenft = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[79, 6].Value))));
    // Scan for other current provisions, keyed on the Tag of row 80.
    bool hasCurrProvisions = false;
    int lastCurrProvisionRow = (int) Convert.ToInt16(dtBSIAS.Rows.Count - 1);
    for (short index = 0; (int) index <= lastCurrProvisionRow; ++index)
    {
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[(int) index]["Header"].ToString(), this.sprBSLiability_Sheet1.Cells[80, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[(int) index]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasCurrProvisions)
        {
          // Filled only when a row matches the row-80 Tag.
          ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions = new List<PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS>();
          hasCurrProvisions = true;
        }
        PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS provisionsIas = new PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS.OthersProvisionsIAS();
        provisionsIas.OthersDesc = dtBSIAS.Rows[(int) index]["Discription"].ToString();
        provisionsIas.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[(int) index]["Amount"].ToString())));
        ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions.Add(provisionsIas);
      }
    }
    // The provisions "others" total (row 80) and the provisions total (row 81) are both taken as
    // entered.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[80, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.TotalProvosions = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[81, 6].Value))));
    // Current tax liabilities (row 82) and the current-liabilities total (row 83) are plain cell
    // reads.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.CurrTaxLiabilities = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[82, 6].Value))));
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalCurrentLiab = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[83, 6].Value))));
    // The equity-plus-liabilities total is read from row 84 and stored on CurrentLiabilities,
    // because that is where the object layout places it.
    ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSLiability_Sheet1.Cells[84, 6].Value))));
    // The asset half reads sprBSAsset_Sheet1. Its row numbers are independent of the liability
    // sheet, so row 47 below is a different cell from the liability row 47.
    ITR6.PARTA_BSIndAS.Assets = new PARTA_BSIndASJSon.AssetsIAS();
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS();
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS();
    // Property, plant and equipment starts at row 2. Rows 7, 12, 16 and 22 are skipped between the
    // block groups.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GrossBlock = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[2, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.Depreciation = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[3, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.ImpairmentLosses = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[4, 6].Value))));
    // The net block is read from row 5, not computed. A gross block of 1000, depreciation of 200
    // and impairment of 50 imply 750, but whatever row 5 holds is stored.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.NetBlock = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[5, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.CapWrkProg = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[6, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropGrossBlock = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[8, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropDepreciation = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[9, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropImprLosses = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[10, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropNetBlock = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[11, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlGrossBlock = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[13, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlImprLosses = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[14, 6].Value))));
    // Goodwill has no amortisation field, so only rows 13 to 15 feed it.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlNetBlock = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[15, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstGrossBlock = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[17, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstAmortisation = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[18, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstImprLosses = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[19, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstNetBlock = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[20, 6].Value))));
    // Intangible assets under development come from row 21, outside the gross, amortisation,
    // impairment and net set in rows 17 to 20.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.IntAstUndrDevlpmnt = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[21, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstGrossBlock = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[23, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstImprLosses = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[24, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstNetBlock = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[25, 6].Value))));
    // In this object layout, the non-current financial assets are nested under PropertyPlantEquip.
    // Rows 26 to 28 of the asset sheet are not read, and the investments begin at row 29.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS();
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS();
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.ListedEquities = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[29, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.UnListedEquities = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[30, 6].Value))));
    // This total (row 31) covers only the listed and unlisted equity rows above it and is read as
    // entered.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.Total = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[31, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstPrfShares = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[32, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstGovtTrust = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[33, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInDebenture = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[34, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInMutualFunds = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[35, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInPartnershpFirm = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[36, 6].Value))));
    // Scan for other non-current investments, keyed on the Tag of column 5 in asset row 37.
    bool hasOtherInvestments = false;
    int lastInvestmentRow = (int) Convert.ToInt16(dtBSIAS.Rows.Count - 1);
    for (short index = 0; (int) index <= lastInvestmentRow; ++index)
    {
      // Same two tests as on the liability side, with the Tag taken from the asset sheet: a
      // case-sensitive Header match and an AccountType of exactly "IASBS".
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[(int) index]["Header"].ToString(), this.sprBSAsset_Sheet1.Cells[37, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[(int) index]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasOtherInvestments)
        {
          // OtherInvestment is a list here. The current-asset investments further down use a
          // property of the same name as a single amount.
          ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment = new List<PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS>();
          hasOtherInvestments = true;
        }
        PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS otherInvestmentIas = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS.OtherInvestmentIAS();
        otherInvestmentIas.OthersDesc = dtBSIAS.Rows[(int) index]["Discription"].ToString();
        otherInvestmentIas.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[(int) index]["Amount"].ToString())));
        ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment.Add(otherInvestmentIas);
      }
    }
    // The investments "others" total is asset row 37, and the non-current investments total is row
    // 38.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OthersTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[37, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.TotalNonCurrentInvst = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[38, 6].Value))));
    // Row 39 is skipped. The trade receivables are rows 40 to 43, and the total is read, not
    // summed.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.TradeReceivablesIAS();
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.SecuredConsGoods = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[40, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.UnSecuredConsGoods = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[41, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.Doubtful = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[42, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.TotalTradeReceivbls = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[43, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS();
    // Row 44 is skipped. Security deposits and related-party loans are rows 45 and 46, and row 47
    // is the loans "others" row.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.SecurityDepsts = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[45, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansRltdParties = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[46, 6].Value))));
    // Scan for other non-current loans, keyed on asset row 47's Tag. It shares a row number with a
    // liability-sheet scan but not its Tag.
    bool hasNonCurrOtherLoans = false;
    int lastNonCurrLoanRow = (int) Convert.ToInt16(dtBSIAS.Rows.Count - 1);
    for (short index = 0; (int) index <= lastNonCurrLoanRow; ++index)
    {
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[(int) index]["Header"].ToString(), this.sprBSAsset_Sheet1.Cells[47, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[(int) index]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasNonCurrOtherLoans)
        {
          // Assigned only when a table row matches asset row 47's Tag.
          ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans = new List<PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS>();
          hasNonCurrOtherLoans = true;
        }
        PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS otherLoansIas = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS();
        otherLoansIas.OthersDesc = dtBSIAS.Rows[(int) index]["Discription"].ToString();
        otherLoansIas.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[(int) index]["Amount"].ToString())));
        ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans.Add(otherLoansIas);
      }
    }
    // The "others" total (row 47) and the loans total (row 48) are read from the sheet.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OthersTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[47, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.TotalLoans = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[48, 6].Value))));
    // Row 49 is skipped. Rows 50 to 52 hold a second breakdown of the same loans, stored without
    // any check against TotalLoans.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansBPPurpose = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[50, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansNotBPPurpose = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[51, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansToShrHolders = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[52, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherFinacialAssetsIAS();
    // Row 53 is skipped. Bank and other deposits, their total and the deferred tax asset come from
    // rows 54 to 57, all on OtherFinacialAssets (spelled as in the type).
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.BankDeposits = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[54, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.OtherDeposits = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[55, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.TotalOthFinancialAsst = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[56, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.DefrdTaxAsst = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[57, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS();
    // Row 58 is skipped. The capital advances are rows 59 and 60, and row 61 is this group's
    // "others" row.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.CapitalAdvanc = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[59, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.AdvancOthCapital = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[60, 6].Value))));
    // Scan for other non-current assets, keyed on the Tag of asset row 61.
    bool hasOtherNonCurrAssets = false;
    int lastNonCurrAssetRow = (int) Convert.ToInt16(dtBSIAS.Rows.Count - 1);
    for (short index = 0; (int) index <= lastNonCurrAssetRow; ++index)
    {
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[(int) index]["Header"].ToString(), this.sprBSAsset_Sheet1.Cells[61, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[(int) index]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasOtherNonCurrAssets)
        {
          // Created only once a row matches, like the other detail lists.
          ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst = new List<PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS>();
          hasOtherNonCurrAssets = true;
        }
        PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS nonCurrAsstIas = new PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS.OtherNonCurrAsstIAS();
        nonCurrAsstIas.OthersDesc = dtBSIAS.Rows[(int) index]["Discription"].ToString();
        nonCurrAsstIas.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[(int) index]["Amount"].ToString())));
        ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst.Add(nonCurrAsstIas);
      }
    }
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OthersTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[61, 6].Value))));
    // Rows 62 and 63 hold the group total and the amount due from shareholders.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[62, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.NonCurrAsstDueShrHldr = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[63, 6].Value))));
    // The non-current assets total is read from row 64 and stored on FinancialAssets, following
    // the object layout rather than the sheet grouping.
    ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TotalNonCurrntAsst = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[64, 6].Value))));
    // Current assets start here. Rows 65 and 66 are not read, and inventories begin at row 67.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS();
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.InventoriesIAS();
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.RawMaterials = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[67, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.WorkInProgress = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[68, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.FinishedGoods = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[69, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StockInTrade = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[70, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StoresSpares = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[71, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.LooseTools = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[72, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.Others = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[73, 6].Value))));
    // The inventory total (row 74) is read from the sheet and is not the sum of rows 67 to 73.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.TotalInventories = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[74, 6].Value))));
    // Unlike the non-current branch, the current financial assets hang directly off CurrentAssets.
    // Rows 75 to 77 are skipped.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS();
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.InvestmentsIAS();
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.ListedEquities = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[78, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.UnListedEquities = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[79, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.Total = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[80, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstPrfShares = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[81, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstGovtTrust = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[82, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInDebenture = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[83, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInMutualFunds = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[84, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInPartnershpFirm = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[85, 6].Value))));
    // No table scan happens for current investments. OtherInvestment is a single amount read from
    // row 86, so extra detail rows in dtBSIAS cannot reach this section.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.OtherInvestment = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[86, 6].Value))));
    // The current investments total is row 87. Row 80 holds a separate subtotal covering only the
    // two equity rows.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.TotalCurrentInvst = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[87, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.TradeReceivablesIAS();
    // Row 88 is skipped. The current trade receivables are rows 89 to 92, mirroring the
    // non-current layout, with the total taken as entered.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.SecuredConsGoods = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[89, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.UnSecuredConsGoods = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[90, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.Doubtful = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[91, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.TotalTradeReceivbls = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[92, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS();
    // Row 93 is skipped. The bank balances, cheques and drafts, and cash on hand are rows 94 to
    // 96, and row 97 is the "others" row used by the scan below.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BalancesWithBanks = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[94, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.ChequeDraftsInHand = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[95, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.CashOnHand = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[96, 6].Value))));
    // Scan for other cash and cash equivalents, keyed on the Tag of asset row 97.
    bool hasOtherCash = false;
    int lastCashRow = (int) Convert.ToInt16(dtBSIAS.Rows.Count - 1);
    for (short index = 0; (int) index <= lastCashRow; ++index)
    {
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[(int) index]["Header"].ToString(), this.sprBSAsset_Sheet1.Cells[97, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[(int) index]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasOtherCash)
        {
          // Assigned only when a table row matches row 97's Tag.
          ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls = new List<PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS>();
          hasOtherCash = true;
        }
        PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS otherCashDtlsIas = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS.OtherCashDtlsIAS();
        otherCashDtlsIas.OthersDesc = dtBSIAS.Rows[(int) index]["Discription"].ToString();
        otherCashDtlsIas.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[(int) index]["Amount"].ToString())));
        ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls.Add(otherCashDtlsIas);
      }
    }
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OthersTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[97, 6].Value))));
    // The cash total is read from row 98. The other bank balances in row 99 are stored separately
    // and are not part of that total in this code.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.TotalCashEquivalents = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[98, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BankBalanceOther = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[99, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS();
    // Row 100 is skipped. Security deposits and related-party loans are rows 101 and 102, and row
    // 103 is the loans "others" row.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.SecurityDepsts = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[101, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansRltdParties = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[102, 6].Value))));
    // Scan for other current loans, keyed on asset row 103's Tag. It fills a list of the
    // current-asset OtherLoansIAS type, which is separate from the non-current one.
    bool hasCurrOtherLoans = false;
    int lastCurrLoanRow = (int) Convert.ToInt16(dtBSIAS.Rows.Count - 1);
    for (short index = 0; (int) index <= lastCurrLoanRow; ++index)
    {
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[(int) index]["Header"].ToString(), this.sprBSAsset_Sheet1.Cells[103, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[(int) index]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasCurrOtherLoans)
        {
          // Created on the first matching row only.
          ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans = new List<PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS>();
          hasCurrOtherLoans = true;
        }
        PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS otherLoansIas = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS();
        otherLoansIas.OthersDesc = dtBSIAS.Rows[(int) index]["Discription"].ToString();
        otherLoansIas.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[(int) index]["Amount"].ToString())));
        ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans.Add(otherLoansIas);
      }
    }
    // The "others" total (row 103) and the loans total (row 104) are read as entered.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OthersTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[103, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.TotalLoans = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[104, 6].Value))));
    // Row 105 is skipped. Rows 106 to 108 give a second breakdown of current loans, as on the
    // non-current side.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansBPPurpose = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[106, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansNotBPPurpose = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[107, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansToShrHolders = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[108, 6].Value))));
    // Other financial assets, their total and the current tax asset are single values from rows
    // 109 to 111, with no detail list.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherFinancialAsst = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[109, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TotalFinancialAsst = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[110, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CurrentTaxAsst = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[111, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS();
    // Row 112 is skipped. Advances come from row 113, and row 114 is the last "others" row.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.AdvancOthCapital = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[113, 6].Value))));
    // The last of the fourteen scans, keyed on the Tag of asset row 114.
    bool hasOtherCurrAssets = false;
    int lastCurrAssetRow = (int) Convert.ToInt16(dtBSIAS.Rows.Count - 1);
    for (short index = 0; (int) index <= lastCurrAssetRow; ++index)
    {
      if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareObjectEqual((object) dtBSIAS.Rows[(int) index]["Header"].ToString(), this.sprBSAsset_Sheet1.Cells[114, 5].Tag, false), (object) (Operators.CompareString(dtBSIAS.Rows[(int) index]["AccountType"].ToString(), "IASBS", false) == 0))))
      {
        if (!hasOtherCurrAssets)
        {
          // Assigned only if at least one "IASBS" row carries row 114's Header.
          ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts = new List<PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS>();
          hasOtherCurrAssets = true;
        }
        PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS currentAsstsIas = new PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS.OthersCurrentAsstsIAS();
        currentAsstsIas.OthersDesc = dtBSIAS.Rows[(int) index]["Discription"].ToString();
        currentAsstsIas.OthersAmount = checked ((long) Math.Round(Conversion.Val(dtBSIAS.Rows[(int) index]["Amount"].ToString())));
        ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts.Add(currentAsstsIas);
      }
    }
    // The "others" total (row 114), the other-current-assets total (row 115) and the
    // current-assets total (row 116) are all read from the sheet.
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersTotal = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[114, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalOthCurrentAsst = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[115, 6].Value))));
    ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalCurrAsst = checked ((long) Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprBSAsset_Sheet1.Cells[116, 6].Value))));
    // The only value not read from a grid cell. It is parsed from the txtTotalAssets text box, so
    // the text "1,25,000" would give 1 because Val stops at the first comma. Empty text gives 0.
    ITR6.PARTA_BSIndAS.TotalAssets = checked ((long) Math.Round(Conversion.Val(this.txtTotalAssets.Text)));
  }
}
