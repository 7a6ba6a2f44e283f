/*
 * Copies the corporate business-income schedule from a parsed ITR6 object into the form. Scalar
 * amounts go through Conversion.Val into fixed cells of sprSchBP_Sheet1. Itemized dividend and
 * exempt-income entries become new rows in dtBP_IncCredited and dtBP_Exempt, stamped with
 * TPITRMod1's assessee number and AY. The method then fills txtNetTotalFromBP and the set-off grid
 * sprBPSetOff_Sheet1, and finally calls sprSchBP_Change once. Nothing is cleared first, so cells
 * this import does not write keep their old contents, and every call appends rows to both tables.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
  public partial class frmITR6U_25 : Form
  {

    /// <summary>
    /// ITR6 is passed by ref but only read; nothing here reassigns it. As a precondition,
    /// CorpScheduleBP and the nested objects reached without a null check must be present:
    /// BusinessIncOthThanSpec with its detail groups, SpecBusinessInc, IncSpecifiedBusiness, and
    /// BusSetoffCurrYr with SpeculativeInc, SpecifiedInc and ProfGainUs115B. A null one throws
    /// NullReferenceException partway through, and the cells and rows written before that point
    /// stay as they are.
    /// </summary>
    private void ImportScheduleBP(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
    {
      // Row is fixed at 5 and used as the second index of every sprSchBP_Sheet1 write below, while
      // the first index picks the line item. Changing this one value therefore moves every
      // imported schedule amount together.
      short Row = 5;
      DataRow dataRow1;
      // Conversion.Val gives a double from the leading numeric part of the text, so "1500.50"
      // gives 1500.5, "12abc" gives 12 and "abc" gives 0 instead of throwing. This lets a
      // non-numeric field still import as a number.
      this.sprSchBP_Sheet1.Cells[1, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfBfrTaxPL);
      this.sprSchBP_Sheet1.Cells[2, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLFromSpecBus);
      this.sprSchBP_Sheet1.Cells[3, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetProfLossSpecifiedBus);
      this.sprSchBP_Sheet1.Cells[4, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.HouseProperty);
      this.sprSchBP_Sheet1.Cells[5, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.CapitalGains);
      this.sprSchBP_Sheet1.Cells[6, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherSources);
      // Dividend and OtherThanDividend are not placed in cells; each one, when non-null, becomes a
      // row of dtBP_IncCredited instead. The test is only for null, so a present value of zero or
      // blank text still adds a row.
      if (!Information.IsNothing((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend))
      {
        // NewRow gives a detached row with the table's schema until Rows.Add appends it.
        // dtBP_IncCredited must already have the AssesseeNo, AY, Description, Col1, Col2 and
        // ITRType columns, or the string indexer throws ArgumentException.
        dataRow1 = this.dtBP_IncCredited.NewRow();
        // AssesseeNo and AY come from module-level values on TPITRMod1. They must be set for the
        // current assessee before the import runs, or the rows carry whatever those values held
        // before.
        dataRow1["AssesseeNo"] = (object) TPITRMod1.intAssesseeNo;
        dataRow1["AY"] = (object) TPITRMod1.strAY;
        // Description takes the Tag object of cell [7, 4] on the schedule sheet, so the label
        // stored with the row depends on how that cell's Tag was set up. GetObjectValue passes the
        // tag along, copying it only when it is a boxed value type.
        dataRow1["Description"] = RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[7, 4].Tag);
        dataRow1["Col1"] = (object) "Dividend Income";
        // Col2 receives the raw JSON field, not Val's double, so the stored value keeps the
        // field's own type and text.
        dataRow1["Col2"] = (object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.Dividend;
        dataRow1["ITRType"] = (object) "ITR-6";
        this.dtBP_IncCredited.Rows.Add(dataRow1);
      }
      DataRow dataRow2;
      // This is built the same way as the dividend row and shares the cell [7, 4] tag as its
      // Description. Only Col1's fixed label tells the two rows apart.
      if (!Information.IsNothing((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend))
      {
        dataRow2 = this.dtBP_IncCredited.NewRow();
        dataRow2["AssesseeNo"] = (object) TPITRMod1.intAssesseeNo;
        dataRow2["AY"] = (object) TPITRMod1.strAY;
        dataRow2["Description"] = RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[7, 4].Tag);
        dataRow2["Col1"] = (object) "Other than Dividend Income";
        dataRow2["Col2"] = (object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.OtherThanDividend;
        dataRow2["ITRType"] = (object) "ITR-6";
        this.dtBP_IncCredited.Rows.Add(dataRow2);
      }
      // The cell writes resume here: the three UnderSec115BB* figures go to indices 7 to 9, after
      // the head-wise amounts already written at 4 to 6.
      this.sprSchBP_Sheet1.Cells[7, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBF);
      this.sprSchBP_Sheet1.Cells[8, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBG);
      this.sprSchBP_Sheet1.Cells[9, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncRecCredPLOthHeadDtls.UnderSec115BBH);
      // The order of these statements does not follow the index order. Index 19 is filled here,
      // before 10 to 18, and each target index is fixed on its own, so reordering statements does
      // not move values.
      this.sprSchBP_Sheet1.Cells[19, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGOthrUs115B);
      // The ProfitLossInclRefrdSec figures are assigned through Text rather than Value. Val's
      // double is turned back into a string, so "  250.00" becomes 250.0 and then "250", giving
      // the cell normalized numeric text instead of a stored double.
      this.sprSchBP_Sheet1.Cells[10, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44AE));
      this.sprSchBP_Sheet1.Cells[11, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44B));
      this.sprSchBP_Sheet1.Cells[12, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BB));
      this.sprSchBP_Sheet1.Cells[13, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA));
      this.sprSchBP_Sheet1.Cells[14, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBA));
      // ProfitLossUs44BBC goes to index 126, well below the block, while its neighbours occupy
      // indices 10 to 18.
      this.sprSchBP_Sheet1.Cells[126, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44BBC));
      this.sprSchBP_Sheet1.Cells[15, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44D));
      this.sprSchBP_Sheet1.Cells[16, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitLossUs44DA));
      this.sprSchBP_Sheet1.Cells[17, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.ProfitChapterXIIG));
      this.sprSchBP_Sheet1.Cells[18, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitLossInclRefrdSec.FirstSchITActOthr115B));
      // Index 20 and the total at 26 are set as Values. The ProfitFrmActCvrd rule lines are
      // written afterwards, as text, into 21 to 25.
      this.sprSchBP_Sheet1.Cells[20, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLUs44sChapXIIGUs115B);
      this.sprSchBP_Sheet1.Cells[26, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotalProfitFrmActCvrd);
      this.sprSchBP_Sheet1.Cells[21, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7));
      this.sprSchBP_Sheet1.Cells[22, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7A));
      this.sprSchBP_Sheet1.Cells[23, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1));
      this.sprSchBP_Sheet1.Cells[24, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule7B1A));
      this.sprSchBP_Sheet1.Cells[25, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ProfitFrmActCvrd.ProfitFrmActCvrdUndrRule8));
      // The IncCredPL share incomes go to 28 and 29. The exempt-income details that follow go into
      // dtBP_Exempt, and the OthExempInc and TotExempInc totals come after them at 30 and 31.
      this.sprSchBP_Sheet1.Cells[28, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.FirmShareInc);
      this.sprSchBP_Sheet1.Cells[29, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.AOPBOISharInc);
      // OtherExmptIncDtl is optional. When it is null, neither the operating-dividend row nor any
      // itemized row is added, and the method goes straight on to the totals.
      if (!Information.IsNothing((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl))
      {
        // The operating-dividend row needs a non-null amount whose Val is above 0. So "2500"
        // (2500.0) adds a row, while "0", "-300" or text with no leading digits adds nothing.
        if (!Information.IsNothing((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) && Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt) > 0.0)
        {
          DataRow dataRow3 = this.dtBP_Exempt.NewRow();
          dataRow3["AssesseeNo"] = (object) TPITRMod1.intAssesseeNo;
          dataRow3["AY"] = (object) TPITRMod1.strAY;
          dataRow3["Description"] = RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[31, 3].Tag);
          // Col1 takes OperatingDividendName and Col2 the raw amount field, unlike the Val'd
          // amounts of the itemized rows below. Description is the Tag of cell [31, 3].
          dataRow3["Col1"] = (object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendName;
          dataRow3["Col2"] = (object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OperatingDividendAmt;
          dataRow3["ITRType"] = (object) "ITR-6";
          this.dtBP_Exempt.Rows.Add(dataRow3);
        }
        // OtherExmptIncDtls is walked only when it is non-null. An empty collection adds no rows
        // and leaves dtBP_Exempt as it was.
        if (!Information.IsNothing((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls))
        {
          // This is a hand-written equivalent of foreach. The enumerator starts as null so that
          // the finally block can test it safely even if GetEnumerator throws.
          IEnumerator enumerator = null;
          try
          {
            enumerator = ((IEnumerable) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OtherExmptIncDtl.OtherExmptIncDtls).GetEnumerator();
            while (enumerator.MoveNext())
            {
              // Each element is cast to OtherExmptIncDtlsJSon. An element of any other type throws
              // InvalidCastException and ends the import, while the rows added before it stay in
              // the table.
              BriteRex.API21.ITR6U_25MainJson.ITRJSon.IncCredPLJSon.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon current = (BriteRex.API21.ITR6U_25MainJson.ITRJSon.IncCredPLJSon.OtherExmptIncDtlJson.OtherExmptIncDtlsJSon) enumerator.Current;
              DataRow dataRow4 = this.dtBP_Exempt.NewRow();
              dataRow4["AssesseeNo"] = (object) TPITRMod1.intAssesseeNo;
              dataRow4["AY"] = (object) TPITRMod1.strAY;
              // Itemized rows use the Tag of cell [28, 3] as Description, not the [31, 3] tag of
              // the operating-dividend row. Col2 stores Val of the amount as a double, so "1,200"
              // gives 1 because Val stops at the comma.
              dataRow4["Description"] = RuntimeHelpers.GetObjectValue(this.sprSchBP_Sheet1.Cells[28, 3].Tag);
              dataRow4["Col1"] = (object) current.OperatingRevenueName;
              dataRow4["Col2"] = (object) Conversion.Val((object) current.OperatingRevenueAmt);
              dataRow4["ITRType"] = (object) "ITR-6";
              this.dtBP_Exempt.Rows.Add(dataRow4);
            }
          }
          finally
          {
            // The enumerator is disposed only when it implements IDisposable, and this happens on
            // both normal exit and exception, as foreach would do.
            if (enumerator is IDisposable)
              (enumerator as IDisposable).Dispose();
          }
        }
      }
      // These totals come straight from the JSON and are not summed from the dtBP_Exempt rows
      // added above, so the rows' Col2 values need not add up to them.
      this.sprSchBP_Sheet1.Cells[30, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.OthExempInc);
      this.sprSchBP_Sheet1.Cells[31, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncCredPL.TotExempInc);
      // From index 32 on come the balance and the expense-side figures. ExpDebToPLOthHeadDtls must
      // be non-null, since it is read here without a check.
      this.sprSchBP_Sheet1.Cells[32, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BalancePLOthThanSpecBus);
      this.sprSchBP_Sheet1.Cells[33, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.HouseProperty);
      this.sprSchBP_Sheet1.Cells[34, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.CapitalGains);
      this.sprSchBP_Sheet1.Cells[35, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.OtherSources);
      this.sprSchBP_Sheet1.Cells[36, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBF);
      this.sprSchBP_Sheet1.Cells[37, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG);
      this.sprSchBP_Sheet1.Cells[38, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLOthHeadDtls.UnderSec115BBG);
      this.sprSchBP_Sheet1.Cells[39, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptInc);
      this.sprSchBP_Sheet1.Cells[40, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ExpDebToPLExemptIncDisAllwUs14A);
      // TotExpDebPL and AdjustedPLOthThanSpecBus are imported as given; none of the totals in this
      // method are recomputed from the items next to them.
      this.sprSchBP_Sheet1.Cells[41, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotExpDebPL);
      this.sprSchBP_Sheet1.Cells[42, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AdjustedPLOthThanSpecBus);
      this.sprSchBP_Sheet1.Cells[43, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationDebPLCosAct);
      // Index 44 is not written by this method. The DepreciationAllowITAct32 figures fill 45 to
      // 47, with 32_1_ii placed before 32_1_i and the total last.
      this.sprSchBP_Sheet1.Cells[45, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_ii);
      this.sprSchBP_Sheet1.Cells[46, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.DepreciationAllowUs32_1_i);
      this.sprSchBP_Sheet1.Cells[47, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DepreciationAllowITAct32.TotDeprAllowITAct);
      this.sprSchBP_Sheet1.Cells[48, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AdjustPLAfterDeprOthSpecInc);
      this.sprSchBP_Sheet1.Cells[49, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs36);
      this.sprSchBP_Sheet1.Cells[50, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs37);
      this.sprSchBP_Sheet1.Cells[51, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40);
      this.sprSchBP_Sheet1.Cells[52, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs40A);
      this.sprSchBP_Sheet1.Cells[53, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDebPLDisallowUs43B);
      this.sprSchBP_Sheet1.Cells[54, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.InterestDisAllowUs23SMEAct);
      this.sprSchBP_Sheet1.Cells[55, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs41);
      this.sprSchBP_Sheet1.Cells[68, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs3380HHD80IA);
      this.sprSchBP_Sheet1.Cells[56, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AC);
      this.sprSchBP_Sheet1.Cells[57, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs32AD);
      this.sprSchBP_Sheet1.Cells[58, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33AB);
      this.sprSchBP_Sheet1.Cells[59, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs33ABA);
      this.sprSchBP_Sheet1.Cells[60, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABA);
      this.sprSchBP_Sheet1.Cells[61, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35ABB);
      this.sprSchBP_Sheet1.Cells[62, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC);
      this.sprSchBP_Sheet1.Cells[63, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs40A3A);
      this.sprSchBP_Sheet1.Cells[64, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs35AC);
      this.sprSchBP_Sheet1.Cells[65, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs72A);
      this.sprSchBP_Sheet1.Cells[66, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80HHD);
      this.sprSchBP_Sheet1.Cells[67, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs80IA);
      this.sprSchBP_Sheet1.Cells[68, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemIncUs43CA);
      // Index 69 is not written here, and index 76 is filled before the salary, bonus, commission,
      // interest and other disallowances at 71 to 75.
      this.sprSchBP_Sheet1.Cells[70, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.OthItemDisallowUs28To44DA);
      this.sprSchBP_Sheet1.Cells[76, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthIncNotInclInExpDisallowPL);
      this.sprSchBP_Sheet1.Cells[71, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.SalaryExpDisallowPL);
      this.sprSchBP_Sheet1.Cells[72, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BonusExpDisallowPL);
      this.sprSchBP_Sheet1.Cells[73, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.CommissionExpDisallowPL);
      this.sprSchBP_Sheet1.Cells[74, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.InterestExpDisallowPL);
      this.sprSchBP_Sheet1.Cells[75, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.OthersExpDisallowPL);
      this.sprSchBP_Sheet1.Cells[77, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncProfDecLossAccICDSAdj);
      this.sprSchBP_Sheet1.Cells[78, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotAfterAddToPLDeprOthSpecInc);
      // Index 80 is skipped, so the deduction block runs from 79 and then 81 to 87, with the
      // adjusted result at 88.
      this.sprSchBP_Sheet1.Cells[79, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeductUs32_1_iii);
      this.sprSchBP_Sheet1.Cells[81, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.Amt32AC);
      this.sprSchBP_Sheet1.Cells[82, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DebPLUs35ExcessAmt);
      this.sprSchBP_Sheet1.Cells[83, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs40NowAllow);
      this.sprSchBP_Sheet1.Cells[84, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AmtDisallUs43BNowAllow);
      this.sprSchBP_Sheet1.Cells[85, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.AnyOthAmtAllDeduct);
      this.sprSchBP_Sheet1.Cells[86, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DecProfIncLossAccICDSAdj);
      this.sprSchBP_Sheet1.Cells[87, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.TotDeductionAmts);
      this.sprSchBP_Sheet1.Cells[88, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.PLAftAdjDedBusOthThanSpec);
      // The DeemedProfitBusUs amounts take indices 90 to 99, except Section44BBC, which goes to
      // 127 outside that run.
      this.sprSchBP_Sheet1.Cells[90, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44AE);
      this.sprSchBP_Sheet1.Cells[91, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44B);
      this.sprSchBP_Sheet1.Cells[92, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BB);
      this.sprSchBP_Sheet1.Cells[93, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBA);
      this.sprSchBP_Sheet1.Cells[94, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBB);
      this.sprSchBP_Sheet1.Cells[95, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44D);
      this.sprSchBP_Sheet1.Cells[96, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44DA);
      this.sprSchBP_Sheet1.Cells[97, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.ChapterXIIG);
      this.sprSchBP_Sheet1.Cells[127, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.Section44BBC);
      this.sprSchBP_Sheet1.Cells[98, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.FirstSchTActOther);
      this.sprSchBP_Sheet1.Cells[99, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedProfitBusUs.TotDeemedProfitBusUs);
      // From here to BalIncDeemedFrmAgri the values are written as normalized text.
      // NetPLBusOthThanSpec7A7B7C lands at 107, ahead of the rule lines written to 101 to 106.
      this.sprSchBP_Sheet1.Cells[100, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLAftAdjBusOthThanSpec));
      this.sprSchBP_Sheet1.Cells[107, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.NetPLBusOthThanSpec7A7B7C));
      this.sprSchBP_Sheet1.Cells[101, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.ChrgblIncUndrRule7));
      this.sprSchBP_Sheet1.Cells[102, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7A));
      this.sprSchBP_Sheet1.Cells[103, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1));
      this.sprSchBP_Sheet1.Cells[104, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule7B1A));
      this.sprSchBP_Sheet1.Cells[105, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.DeemedChrgblIncUndrRule8));
      this.sprSchBP_Sheet1.Cells[106, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.IncomeOtherThanRule));
      this.sprSchBP_Sheet1.Cells[108, (int) Row].Text = Conversions.ToString(Conversion.Val((object) ITR6.CorpScheduleBP.BusinessIncOthThanSpec.BalIncDeemedFrmAgri));
      // The SpecBusinessInc lines fill 110 to 113 and the IncSpecifiedBusiness lines fill 115 to
      // 120. Indices 109 and 114 are left untouched.
      this.sprSchBP_Sheet1.Cells[110, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.SpecBusinessInc.NetPLFrmSpecBus);
      this.sprSchBP_Sheet1.Cells[111, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.SpecBusinessInc.AdditionUs28to44DA);
      this.sprSchBP_Sheet1.Cells[112, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.SpecBusinessInc.DeductUs28to44DA);
      this.sprSchBP_Sheet1.Cells[113, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.SpecBusinessInc.AdjustedPLFrmSpecuBus);
      this.sprSchBP_Sheet1.Cells[115, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.IncSpecifiedBusiness.NetPLFrmSpecifiedBus);
      this.sprSchBP_Sheet1.Cells[116, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.IncSpecifiedBusiness.AddSec28to44DA);
      this.sprSchBP_Sheet1.Cells[117, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedSec28to44DAOTDedSec35AD);
      this.sprSchBP_Sheet1.Cells[118, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusiness);
      this.sprSchBP_Sheet1.Cells[119, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedSec35AD1);
      this.sprSchBP_Sheet1.Cells[120, (int) Row].Value = (object) Conversion.Val((object) ITR6.CorpScheduleBP.IncSpecifiedBusiness.ProfitLossSpecifiedBusFinal);
      // DedUs35ADSubSec5Dtls is optional; when it is null, index 121 keeps its previous contents.
      if (!Information.IsNothing((object) ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls))
      {
        // This uses the same enumerate-and-dispose pattern as the exempt-income loop, with the
        // enumerator starting as null for the finally check.
        IEnumerator enumerator = null;
        try
        {
          enumerator = ((IEnumerable) ITR6.CorpScheduleBP.IncSpecifiedBusiness.DedUs35ADSubSec5Dtls).GetEnumerator();
          while (enumerator.MoveNext())
            this.sprSchBP_Sheet1.Cells[121, (int) Row].Text = ((BriteRex.API21.ITR6U_25MainJson.ITRJSon.IncSpecifiedBusinessJSon.DedUs35ADSubSec5DtlsJson) enumerator.Current).DedUs35ADSubSec5;
        }
        finally
        {
          if (enumerator is IDisposable)
            (enumerator as IDisposable).Dispose();
        }
      }
      // The net total and every set-off cell below use Conversions.ToString on the raw field with
      // no Val step. Their text therefore mirrors the JSON values as given rather than a
      // normalized number.
      this.txtNetTotalFromBP.Text = Conversions.ToString(ITR6.CorpScheduleBP.IncChrgUnHdProftGain);
      // On sprBPSetOff_Sheet1 the first index groups the entries: 3 for the overall loss, 4
      // speculative, 5 specified, 6 ProfGainUs115B, 7 IncmForeignCompRule10TIA, and 8 and 9 for
      // the totals. The second index picks the figure: 2 for income under the head, 3 for loss set
      // off, 4 for income after set-off. Groups 3, 8 and 9 fill only index 3.
      this.sprBPSetOff_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.LossSetOffOnBusLoss);
      this.sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrUnderThatHead);
      this.sprBPSetOff_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.BusLossSetoff);
      this.sprBPSetOff_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpeculativeInc.IncOfCurYrAfterSetOff);
      this.sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrUnderThatHead);
      this.sprBPSetOff_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.BusLossSetoff);
      this.sprBPSetOff_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.SpecifiedInc.IncOfCurYrAfterSetOff);
      this.sprBPSetOff_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.ProfGainUs115B.IncOfCurYrUnderThatHead);
      this.sprBPSetOff_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.ProfGainUs115B.BusLossSetoff);
      this.sprBPSetOff_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.ProfGainUs115B.IncOfCurYrAfterSetOff);
      // IncmForeignCompRule10TIA is the only set-off entry checked for null. Without it, the three
      // cells at first index 7 keep what they already held.
      if (!Information.IsNothing((object) ITR6.CorpScheduleBP.BusSetoffCurrYr.IncmForeignCompRule10TIA))
      {
        this.sprBPSetOff_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.IncmForeignCompRule10TIA.IncOfCurYrUnderThatHead);
        this.sprBPSetOff_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.IncmForeignCompRule10TIA.BusLossSetoff);
        this.sprBPSetOff_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.IncmForeignCompRule10TIA.IncOfCurYrAfterSetOff);
      }
      // The total set off and the loss remaining are imported values, not sums of the column-3
      // cells written above.
      this.sprBPSetOff_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.TotLossSetOffOnBus);
      this.sprBPSetOff_Sheet1.Cells[9, 3].Text = Conversions.ToString(ITR6.CorpScheduleBP.BusSetoffCurrYr.LossRemainSetOffOnBus);
      // The schedule sheet's change handler is called directly, once, after every cell, table row,
      // the textbox and the set-off sheet are filled, so it runs against the complete import. It
      // receives a null sender and null event arguments, so it has to accept both.
      this.sprSchBP_Change((object) null, null);
    }


  }
}
