/*
 * Resets the ITR-2 form and loads its foreign-income and tax-relief schedules from a return JSON
 * file. ClearForm empties the grids, either by truncating rows or by clearing the used range. It
 * then walks every spread on every tab, wiping values while keeping the header rows and label
 * columns set for that grid, and restores the Details buttons and default selections.
 * ImportFromJson deserializes the file and refuses it when the ITR2 part is absent. Otherwise it
 * detaches the return-type handler, runs the schedule importers in a fixed order, fires the
 * TDS/TCS change handlers to recompute totals and reattaches the handler. ImportScheduleFSI_TR
 * writes one FSI row per income head per country and one TR row per relief entry, then raises the
 * TR change handler.
 */
using System.IO;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Returns the form to a blank entry state. Named grids are reset first, then every spread
        /// found on a tab is cleaned generically, then cell types and combo defaults that the
        /// clearing removed or left unset are put back.
        /// </summary>
        private void ClearForm()
        {
            // Setting RowCount to 0 discards every row and its contents; setting it back to 1
            // leaves a single empty row for the user to type into.
            spr80GGC_Sheet1.RowCount = 0;
            spr80GGC_Sheet1.RowCount = 1;

            spr80DD_Sheet1.RowCount = 0;
            spr80DD_Sheet1.RowCount = 1;

            spr80U_Sheet1.RowCount = 0;
            spr80U_Sheet1.RowCount = 1;

            spr80cccPensionfund_Sheet1.RowCount = 0;
            spr80cccPensionfund_Sheet1.RowCount = 1;

            sprPRANNo_Sheet1.RowCount = 0;
            sprPRANNo_Sheet1.RowCount = 1;

            // These grids keep their row layout and are only wiped over the used area. The range
            // runs from the top-left corner to NonEmptyRowCount by NonEmptyColumnCount, and the
            // final true asks FarPoint to clear data only, so cell formatting stays.
            sprInt80E_Sheet1.ClearRange(0, 0, sprInt80E_Sheet1.NonEmptyRowCount, sprInt80E_Sheet1.NonEmptyColumnCount, true);

            sprInt80EE_Sheet1.ClearRange(0, 0, sprInt80EE_Sheet1.NonEmptyRowCount, sprInt80EE_Sheet1.NonEmptyColumnCount, true);

            sprInt80EEA_Sheet1.ClearRange(0, 0, sprInt80EEA_Sheet1.NonEmptyRowCount, sprInt80EEA_Sheet1.NonEmptyColumnCount, true);

            sprInt80EEB_Sheet1.ClearRange(0, 0, sprInt80EEB_Sheet1.NonEmptyRowCount, sprInt80EEB_Sheet1.NonEmptyColumnCount, true);

            spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.NonEmptyRowCount, spr80CDetails_Sheet1.NonEmptyColumnCount, true);

            sprHPInterest_Sheet1.ClearRange(0, 0, sprHPInterest_Sheet1.NonEmptyRowCount, sprHPInterest_Sheet1.NonEmptyColumnCount, true);

            spr80DHealthIns1a_Sheet1.ClearRange(0, 0, spr80DHealthIns1a_Sheet1.NonEmptyRowCount, spr80DHealthIns1a_Sheet1.NonEmptyColumnCount, true);

            spr80DHealthIns1b_Sheet1.ClearRange(0, 0, spr80DHealthIns1b_Sheet1.NonEmptyRowCount, spr80DHealthIns1b_Sheet1.NonEmptyColumnCount, true);

            spr80DHealthIns2a_Sheet1.ClearRange(0, 0, spr80DHealthIns2a_Sheet1.NonEmptyRowCount, spr80DHealthIns2a_Sheet1.NonEmptyColumnCount, true);

            spr80DHealthIns2b_Sheet1.ClearRange(0, 0, spr80DHealthIns2b_Sheet1.NonEmptyRowCount, spr80DHealthIns2b_Sheet1.NonEmptyColumnCount, true);

            sprVDA_Sheet1.ClearRange(0, 0, sprVDA_Sheet1.NonEmptyRowCount, sprVDA_Sheet1.NonEmptyColumnCount, true);

            // The three salary grids follow the same truncate-then-one-row pattern as the grids
            // above.
            sprsal171_Sheet1.RowCount = 0;
            sprsal171_Sheet1.RowCount = 1;
            sprSal172_Sheet1.RowCount = 0;
            sprSal172_Sheet1.RowCount = 1;
            sprSal173_Sheet1.RowCount = 0;
            sprSal173_Sheet1.RowCount = 1;

            // Normal Category
            sprSTCGBuyer_Sheet1.RowCount = 0;
            sprSTCGBuyer_Sheet1.RowCount = 1;
            sprLTCGBuyer_Sheet1.RowCount = 0;
            sprLTCGBuyer_Sheet1.RowCount = 1;

            sprSTCG1_Sheet1.RowCount = 0;
            sprSTCG1_Sheet1.RowCount = 1;

            // Unlike the neighbouring grids, sprSTCG2 and sprDeduct8 are left with zero rows
            // rather than one blank row.
            sprSTCG2_Sheet1.RowCount = 0;

            sprDeduct8_Sheet1.RowCount = 0;

            sprITR2CoOwnerProp_Sheet1.RowCount = 0;
            sprITR2CoOwnerProp_Sheet1.RowCount = 1;

            sprTenantDetails_Sheet1.RowCount = 0;
            sprTenantDetails_Sheet1.RowCount = 1;

            sprLTCGDeduct1_Sheet1.RowCount = 0;
            sprLTCGDeduct1_Sheet1.RowCount = 1;

            // ------Nonresident detail-----------
            cboNonResJuri.Text = "";
            txtNonResTIN.Text = "";
            txtNonResPeriod.Text = "";
            txtNonResTIN2.Text = "";

            // Generic pass over every tab: each FpSpread placed directly on a tab page is cleaned
            // according to its name, and the tab's other controls are then cleared by
            // ClearControlText.
            foreach (TabPage objtab in TabControl1.TabPages)
            {
                foreach (object objctrl in objtab.Controls)
                {
                    if (objctrl is FpSpread)
                    {
                        // MinRow and MinCol mark the first row and column that may be wiped; cells
                        // above or left of them hold fixed captions. Both stay 0 for any grid not
                        // named below, which selects the full reset further down.
                        var short_MinRow = Conversions.ToShort(0);
                        var short_MinCol = Conversions.ToShort(0);
                        var strSheetName = ((FpSpread)objctrl).Name;
                        switch (strSheetName ?? "")
                        {
                            // These grids keep column 0, their label column, and have every cell
                            // from column 1 onward cleared.
                            case "sprHouseProperty":
                            case "sprCurrYearSetoff":
                            case "sprSetoffBfLosses":
                            case "sprBfCfLosses":
                                {
                                    short_MinCol = 1;
                                    break;
                                }

                            // Keeps columns 0 and 1.
                            case "sprCGSetOffLOsses":
                                {
                                    short_MinCol = 2;
                                    break;
                                }

                            // Capital-gain grids keep columns 0 to 3; their Details buttons in
                            // column 4 are reinstated after this loop.
                            case "sprSTCG":
                            case "sprLTCG":
                                {
                                    short_MinCol = 4;
                                    break;
                                }

                            case "sprSchAL":
                                {
                                    short_MinCol = 5;
                                    break;
                                }

                            case "sprSchAL17":
                            case "sprESOP":
                                {
                                    short_MinCol = 1;
                                    break;
                                }

                            // Land sale grids keep both their first two rows and their first four
                            // columns. For example, with MinRow 2 and MinCol 4, cell [1,5] and
                            // cell [3,2] survive while cell [3,5] is cleared.
                            case "sprSTCGLand":
                            case "sprLTCGLand":
                                {
                                    short_MinRow = 2;
                                    short_MinCol = 4;
                                    break;
                                }

                            case "sprSetOffCY":
                            case "sprOSAccruDtls":
                                {
                                    short_MinCol = 1;
                                    break;
                                }

                            // Sch5A first blanks column 2 of rows 0 and 1 directly, because the
                            // protected range set next would otherwise leave those two entry cells
                            // untouched.
                            case "sprITR2Sch5A":
                                {
                                    ((FpSpread)objctrl).ActiveSheet.Cells[0, 2].Text = "";
                                    ((FpSpread)objctrl).ActiveSheet.Cells[1, 2].Text = "";
                                    short_MinRow = 3;
                                    short_MinCol = 2;
                                    break;
                                }

                            // Schedule AMTC keeps seven caption rows and its label column.
                            case "sprSchAMTC":
                                {
                                    short_MinRow = 7;
                                    short_MinCol = 1;
                                    break;
                                }

                            case "sprHRACalculation":
                                {
                                    short_MinCol = 1;
                                    break;
                                }
                        }

                        // Both offsets zero means the grid has no fixed layout to preserve, so it
                        // is truncated and rebuilt with two empty rows.
                        if (short_MinRow == 0 & short_MinCol == 0)
                        {
                            ((FpSpread)objctrl).ActiveSheet.RowCount = 0;
                            ((FpSpread)objctrl).ActiveSheet.RowCount = 2;
                        }
                        else // clear all checkboxes, uncheck
                        {
                            {
                                var withBlock = ((FpSpread)objctrl).ActiveSheet;
                                // Index of the last used row, obtained through late-bound
                                // subtraction and converted back to an integer. If the used area
                                // does not reach MinRow, the loop below does not run.
                                var loopTo = Conversions.ToInteger(Operators.SubtractObject(withBlock.NonEmptyRowCount, 1));

                                // Walks every used row from MinRow and every used column from
                                // MinCol. The column limit is re-read per row from the same sheet.
                                for (int intRow = short_MinRow, loopTo1 = loopTo; intRow <= loopTo1; intRow++)
                                {
                                    {
                                        var withBlock1 = withBlock;
                                        var loopTo2 = withBlock1.NonEmptyColumnCount - 1;
                                        for (int intCol = short_MinCol, loopTo3 = loopTo2; intCol <= loopTo3; intCol++)
                                        {
                                            // Checkbox cells are unticked by setting their value
                                            // to false instead of having their text blanked.
                                            if (withBlock1.Cells[intRow, intCol].CellType is CheckBoxCellType)
                                                withBlock1.Cells[intRow, intCol].Value = false;
                                            // Text is cleared only in cells without a formula, so
                                            // calculated totals keep their formulas and recompute
                                            // from the emptied inputs.
                                            if (Operators.CompareString(withBlock1.Cells[intRow, intCol].Formula, "", false) == 0)
                                                withBlock1.Cells[intRow, intCol].Text = "";
                                        }
                                    }
                                }
                            }
                        }
                    }
                }

                // The tab page is passed by reference as an object so ClearControlText can blank
                // the ordinary input controls on that tab.
                object _defaultInstance = objtab;
                TPITRMod1.ClearControlText(ref _defaultInstance);
            }


            // One ButtonCellType captioned Details is created and shared by all four capital-gain
            // cells below.
            var objCellType = new ButtonCellType();
            {
                var withBlock = objCellType;
                withBlock.Text = "Details";
            }
            {
                var withBlock = sprSTCG_Sheet1;
                // These fixed cells in column 4 of the STCG and LTCG grids fall inside the range
                // the generic pass may clear. They are given the button type again with value 0.
                withBlock.Cells[46, 4].CellType = objCellType;
                withBlock.Cells[46, 4].Value = 0;
                withBlock.Cells[53, 4].CellType = objCellType;
                withBlock.Cells[53, 4].Value = 0;
            }
            {
                var withBlock = sprLTCG_Sheet1;
                withBlock.Cells[57, 4].CellType = objCellType;
                withBlock.Cells[57, 4].Value = 0;
                withBlock.Cells[63, 4].CellType = objCellType;
                withBlock.Cells[63, 4].Value = 0;
            }

            // Default civil-code selection is the second entry.
            cboCivilCode.SelectedIndex = Conversions.ToInteger(1);
            // The assessment year is taken as the first four characters of the global AY string.
            strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
            FillITRDetails("");
            // The return type falls back to the first entry only when nothing is shown in the
            // combo, so an existing selection survives the reset.
            if (Operators.CompareString(cboReturnType.Text, "", false) == 0)
                cboReturnType.SelectedIndex = Conversions.ToInteger(0);
        }

        /// <summary>
        /// Fills the form from an ITR-2 JSON file. Reading and deserializing happen before any
        /// checks, so file or parse errors surface as exceptions from these calls.
        /// </summary>
        private void ImportFromJson(string strFileName)
        {
            var objJSon = JsonConvert.DeserializeObject<BriteRex.API21.ITR2_26MainJson>(File.ReadAllText(strFileName));
            // A file whose ITR node has no ITR2 part is rejected with a message, before any
            // control on the form is changed.
            if (Information.IsNothing(objJSon.ITR.ITR2))
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-2 Json file.");
                return;
            }


            // The return-type handler is detached so that importers setting cboReturnType do not
            // trigger its logic in the middle of the import. It is reattached at the end of this
            // method.
            cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;


            // '8. Import Part A - General Information
            ImportPartA_GEN1(ref objJSon);
            // '9. Import Part B - Total Income
            ImportPartB_TI_TTI_ESOP(ref objJSon);
            // '10. Import Annexure - Sale of Capital Asset (Immovable property )
            ImportSchedule_Var_TRP_S_HP(ref objJSon);
            // '11. Import Capital Gains
            ImportScheduleCGFor23(ref objJSon);
            // '12. Import Schedule 112A and 115AD
            ImportSchedule112A_115AD(ref objJSon);
            // '13. Import Schedule VDA - Other Income
            ImportScheduleVDA(ref objJSon);
            // '14. Import Schedule Other Sources & HP Let Out
            ImportScheduleOS(ref objJSon);
            // '15. Import Schedule VIA, 80D
            ImportScheduleVIA_80D(ref objJSon);
            // '16. Import Schedule CYLA
            ImportScheduleCYLA(ref objJSon);
            // '17. Import Schedule BFLA
            ImportScheduleBFLA(ref objJSon);
            // '18. Import Schdule CFL
            ImportScheduleCFL(ref objJSon);
            // '19. Import Schedule 80G, 80GGA
            ImportSchedule80G_80GGA(ref objJSon);
            // '20. Import Schedule AMT
            ImportScheduleAMT(ref objJSon);
            // '21. Import Schedule SPI, SI, PTI, EI, IT, TDS-1, 2, 3, 4
            ImportScheduleSPI_SI_PTI_EI_IT_TDS_1_2_3(ref objJSon);
            // '22. Import Schedule FA
            ImportScheduleFA(ref objJSon);
            // '32. Import Schedule 5A2014
            ImportSchedule5A2014(ref objJSon);
            // '33. Import Schedule FSI, TR
            ImportScheduleFSI_TR(ref objJSon);
            // '34. Import Schedule AL
            ImportScheduleAL(ref objJSon);
            // '35. Import Schedule HRA, 80C, 80D, 80E
            ImportScheduleHRA_80C_80D_80E(ref objJSon);
            // Get TDS and TCS Amount
            sprTDS16_Change(RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(new object())), new ChangeEventArgs(new SpreadView(sprTDS16), 0, 0));
            // Each TDS/TCS handler is called directly with a placeholder sender and a change at
            // row 0, column 0 of its grid, so the totals are recomputed from the rows the
            // importers just wrote.
            sprTDS16A_Change(RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(new object())), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(new object())), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
            sprTCS_Change(RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(new object())), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));


            // Reattaching here restores normal behaviour for changes the user makes after the
            // import.
            cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
        }

        /// <summary>
        /// Copies Schedule FSI and Schedule TR from the JSON into their grids and text boxes. Each
        /// part is skipped when its node is null, and the TR change handler runs afterwards in
        /// either case.
        /// </summary>
        private void ImportScheduleFSI_TR(ref BriteRex.API21.ITR2_26MainJson objJSon)
        {
            // Foreign Inc - FSI
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleFSI))
            {
                // vCountOwnrs is the next FSI row to write and runs across all countries. Example:
                // country A with salary and other-source income and country B with capital gains
                // fill rows 0, 1 and 2.
                var vCountOwnrs = Conversions.ToInteger(0);
                foreach (var objFGeU in objJSon.ITR.ITR2.ScheduleFSI.ScheduleFSIDtls)
                {
                    var strCountryName = objFGeU.CountryName;
                    var strCode = objFGeU.CountryCodeExcludingIndia;
                    var strTIN = objFGeU.TaxIdentificationNo;
                    // Before each country is processed, the TR grid gains five rows whenever this
                    // FSI row counter has reached the TR grid's current row count.
                    if (vCountOwnrs >= sprITR2SchdTR_Sheet1.RowCount)
                    {
                        {
                            var withBlock = sprITR2SchdTR_Sheet1;
                            withBlock.RowCount = withBlock.RowCount + 5;
                        }
                    }

                    // 'SALARY
                    if (!Information.IsNothing(objFGeU.IncFromSal))
                    {
                        // The FSI grid grows by one row when the counter reaches RowCount minus 1,
                        // keeping one spare row at the bottom. For example, with 3 rows and
                        // counter 2, the grid becomes 4 rows, row 2 is written and row 3 stays
                        // empty.
                        if (vCountOwnrs >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            {
                                var withBlock1 = sprITR2SchdFSI_Sheet1;
                                withBlock1.RowCount = withBlock1.RowCount + 1;
                            }
                        }

                        // Columns 0 to 2 repeat the country name, code and tax identification
                        // number on every row that country produces.
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 0].Text = strCountryName;
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 1].Text = strCode;
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 2].Text = strTIN;
                        // Column 3 names the income head, and columns 4 to 8 hold the income, tax
                        // paid abroad, tax payable in India, relief in India and the DTAA relief
                        // section.
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 3].Text = "Salary";
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 4].Text = Conversions.ToString(objFGeU.IncFromSal.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 5].Text = Conversions.ToString(objFGeU.IncFromSal.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 6].Text = Conversions.ToString(objFGeU.IncFromSal.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 7].Text = Conversions.ToString(objFGeU.IncFromSal.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 8].Text = objFGeU.IncFromSal.DTAAReliefUs90or90A;
                        // The counter is advanced through a late-bound add converted back to an
                        // integer, and only when this head was present.
                        vCountOwnrs = Conversions.ToInteger(Operators.AddObject(vCountOwnrs, 1));
                    }

                    // 'HP
                    if (!Information.IsNothing(objFGeU.IncFromHP))
                    {
                        // The house-property head uses the same grow-with-one-spare-row rule and
                        // the same column layout as salary.
                        if (vCountOwnrs >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            {
                                var withBlock2 = sprITR2SchdFSI_Sheet1;
                                withBlock2.RowCount = withBlock2.RowCount + 1;
                            }
                        }

                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 0].Text = strCountryName;
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 1].Text = strCode;
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 2].Text = strTIN;
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 3].Text = "House Property";
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 4].Text = Conversions.ToString(objFGeU.IncFromHP.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 5].Text = Conversions.ToString(objFGeU.IncFromHP.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 6].Text = Conversions.ToString(objFGeU.IncFromHP.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 7].Text = Conversions.ToString(objFGeU.IncFromHP.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 8].Text = objFGeU.IncFromHP.DTAAReliefUs90or90A;
                        vCountOwnrs = Conversions.ToInteger(Operators.AddObject(vCountOwnrs, 1));
                    }

                    // 'CG
                    if (!Information.IsNothing(objFGeU.IncCapGain))
                    {
                        // The capital-gain head follows the same pattern, labelled Capital Gain in
                        // column 3.
                        if (vCountOwnrs >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            {
                                var withBlock3 = sprITR2SchdFSI_Sheet1;
                                withBlock3.RowCount = withBlock3.RowCount + 1;
                            }
                        }

                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 0].Text = strCountryName;
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 1].Text = strCode;
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 2].Text = strTIN;
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 3].Text = "Capital Gain";
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 4].Text = Conversions.ToString(objFGeU.IncCapGain.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 5].Text = Conversions.ToString(objFGeU.IncCapGain.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 6].Text = Conversions.ToString(objFGeU.IncCapGain.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 7].Text = Conversions.ToString(objFGeU.IncCapGain.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 8].Text = objFGeU.IncCapGain.DTAAReliefUs90or90A;
                        vCountOwnrs = Conversions.ToInteger(Operators.AddObject(vCountOwnrs, 1));
                    }

                    // 'OS
                    if (!Information.IsNothing(objFGeU.IncOthSrc))
                    {
                        // The other-sources head is the last of the four heads checked for each
                        // country, in the same order every time.
                        if (vCountOwnrs >= sprITR2SchdFSI_Sheet1.RowCount - 1)
                        {
                            {
                                var withBlock4 = sprITR2SchdFSI_Sheet1;
                                withBlock4.RowCount = withBlock4.RowCount + 1;
                            }
                        }

                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 0].Text = strCountryName;
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 1].Text = strCode;
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 2].Text = strTIN;
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 3].Text = "Other Sources";
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 4].Text = Conversions.ToString(objFGeU.IncOthSrc.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 5].Text = Conversions.ToString(objFGeU.IncOthSrc.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 6].Text = Conversions.ToString(objFGeU.IncOthSrc.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 7].Text = Conversions.ToString(objFGeU.IncOthSrc.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[vCountOwnrs, 8].Text = objFGeU.IncOthSrc.DTAAReliefUs90or90A;
                        vCountOwnrs = Conversions.ToInteger(Operators.AddObject(vCountOwnrs, 1));
                    }
                }
            }

            // Tax Relief
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTR1))
            {
                // TR rows are numbered from 0 independently of the FSI counter.
                var vCountTR = Conversions.ToInteger(0);
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleTR1.ScheduleTR))
                {
                    foreach (var objTR in objJSon.ITR.ITR2.ScheduleTR1.ScheduleTR)
                    {
                        // The TR grid grows only when the counter equals RowCount, so no spare row
                        // is kept, unlike the FSI grid.
                        if (vCountTR >= sprITR2SchdTR_Sheet1.RowCount)
                        {
                            {
                                var withBlock5 = sprITR2SchdTR_Sheet1;
                                withBlock5.RowCount = withBlock5.RowCount + 1;
                            }
                        }

                        // Columns 0 to 2 hold country and TIN, 3 and 4 the tax paid and relief
                        // outside India, and 5 the section under which relief is claimed.
                        sprITR2SchdTR_Sheet1.Cells[vCountTR, 0].Text = objTR.CountryName;
                        sprITR2SchdTR_Sheet1.Cells[vCountTR, 1].Text = objTR.CountryCodeExcludingIndia;
                        sprITR2SchdTR_Sheet1.Cells[vCountTR, 2].Text = objTR.TaxIdentificationNo;
                        sprITR2SchdTR_Sheet1.Cells[vCountTR, 3].Text = Conversions.ToString(objTR.TaxPaidOutsideIndia);
                        sprITR2SchdTR_Sheet1.Cells[vCountTR, 4].Text = Conversions.ToString(objTR.TaxReliefOutsideIndia);
                        sprITR2SchdTR_Sheet1.Cells[vCountTR, 5].Text = objTR.ReliefClaimedUsSection;
                        vCountTR = Conversions.ToInteger(Operators.AddObject(vCountTR, 1));
                    }
                }

                // The summary fields are filled whenever ScheduleTR1 exists, even if it carries no
                // detail rows.
                txtTotTaxOnFSI.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TotalTaxPaidOutsideIndia);
                txtTotIncDTAAppl.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
                txtTotIncDTANotAppl.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
                cboTR.Text = objJSon.ITR.ITR2.ScheduleTR1.TaxPaidOutsideIndFlg;
                txtTotalTaxRefund.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTR1.AmtTaxRefunded);
                txtTaxReliefAY.Text = objJSon.ITR.ITR2.ScheduleTR1.AssmtYrTaxRelief;
            }

            // The TR change handler is raised with a synthetic change at cell [0,0] so values that
            // depend on the TR grid are recalculated after the load.
            sprITR2SchdTR_Change(RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(new object())), new ChangeEventArgs(new SpreadView(sprITR2SchdTR), 0, 0));
        }
    }
}
