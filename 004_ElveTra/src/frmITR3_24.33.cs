/*
 * Loads a saved ITR-3 return from a JSON file into this form's grids, text boxes and combo boxes.
 * ImportFromJson deserializes the file into one object model and rejects a file whose ITR object
 * has no ITR3 node. It then hands that node to a fixed sequence of per-schedule import methods,
 * each taking it by reference and having its final value written back to the model. While the
 * import runs, the return-type combo's change handler is detached; afterwards several grids'
 * change handlers are invoked directly so their logic runs over the imported values. The second
 * method fills the income-outside-India grid, the TR grid and its totals, the section 35 deduction
 * grid and the 5A spouse grid at fixed cell positions.
 */
using System.IO;
using System.Text;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;
using Application = System.Windows.Forms.Application;
using Encoding = System.Text.Encoding;


namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads the whole file as text and deserializes it with Json.NET. Nothing here catches
        /// exceptions, so an unreadable path or malformed JSON surfaces as the exception thrown by
        /// File.ReadAllText or JsonConvert. The order is fixed: all importers run in the order
        /// written, then the grid change handlers, and the return-type handler is reattached last.
        /// </summary>
        public void ImportFromJson(string FileName)
        {
            ITR3_24MainJson MainJsonClass_ITR3;
            MainJsonClass_ITR3 = new ITR3_24MainJson();
            // The target type is given to Json.NET explicitly, so names in the file must map onto
            // that model. By Json.NET's default behaviour, file properties with no matching member
            // are ignored, and members the file does not supply keep their defaults.
            MainJsonClass_ITR3 = JsonConvert.DeserializeObject<ITR3_24MainJson>(File.ReadAllText(FileName));

            // Only the ITR3 node is tested. A file without it gets an error message and an early
            // return, before the combo handler is detached and before any control on the form is
            // changed.
            if (Information.IsNothing((object)MainJsonClass_ITR3.ITR.ITR3))
            {
                TPITRMod1.ShowErrorMessage("Please select ITR-3 Json file.");
                return;
            }

            // Detaching stops cboReturnType_SelectedIndexChanged from firing while the importers
            // set controls, including any change they make to the return-type combo. The matching
            // += at the end of the method restores the subscription.
            cboReturnType.SelectedIndexChanged -= cboReturnType_SelectedIndexChanged;

            {
                // Each block copies ITR.ITR3 into a local so the ref parameter has a variable to
                // bind to, calls one importer, and then stores the local back into ITR.ITR3. If an
                // importer assigns a new object to its parameter, later importers see that object.
                // The same pattern repeats for every schedule below.
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportPartA_GEN1(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportPartA_GEN2(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportPartA_BS(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportPartA_PL(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportPartA_OI(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportPARTA_QD(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleS(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleHP(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImortITR3ScheduleBP(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleDPM(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleDOA(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleDEP_DCG(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleICDS(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportITR4ScheduleUD(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportSchedule10AA(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            // ScheduleCGFor23 and ScheduleOS are the only sections whose presence is tested before
            // their importer is called. Every other importer in this method is called whatever the
            // JSON contains.
            if (!Information.IsNothing((object)MainJsonClass_ITR3.ITR.ITR3.ScheduleCGFor23))
            {
                {
                    var withBlock = MainJsonClass_ITR3.ITR;
                    BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                    ImportScheduleCGFor23(ref tempITR3);
                    withBlock.ITR3 = tempITR3;
                }
            }
            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportSchedule112A(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleVDA(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }
            if (!Information.IsNothing((object)MainJsonClass_ITR3.ITR.ITR3.ScheduleOS))
            {
                {
                    var withBlock = MainJsonClass_ITR3.ITR;
                    BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                    ImportScheduleOS(ref tempITR3);
                    withBlock.ITR3 = tempITR3;
                }
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleCYLA(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleBFLA(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleCFL(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleVIA(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportSchedule80G(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }
            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportSchedule80GGA(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                Import80DD_80U_80GGC(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportSchedule80D(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportSchedule80RA(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }
            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportSchedule80IA(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleAMT(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleSI_SPI(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportTPSA(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }
            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleFSI_TR_ESR_Schedule5A2014(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleFA(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleAL(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportPartB_TI_TTI(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportScheduleTDS(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            {
                var withBlock = MainJsonClass_ITR3.ITR;
                BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon tempITR3 = withBlock.ITR3;
                ImportVerification(ref tempITR3);
                withBlock.ITR3 = tempITR3;
            }

            // Each call invokes a grid's Change handler directly, with a fresh sender and an event
            // for cell (0, 0) of a new view on that grid. This makes the work those handlers do
            // after an edit run once over the imported contents. sprITR2SchdTR's handler is also
            // called inside ImportScheduleFSI_TR_ESR_Schedule5A2014, so it runs twice per import.
            sprIncChargebleIT3_Change(new object(), new ChangeEventArgs(new SpreadView(sprIncChargebleIT3), 0, 0));
            sprSch10AA_Change(new object(), new ChangeEventArgs(new SpreadView(sprSch10AA), 0, 0));
            sprSchIFPartenerDetail_Change(new object(), new ChangeEventArgs(new SpreadView(sprSchIFPartenerDetail), 0, 0));
            sprAdvanceTax_Change(new object(), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
            sprTDS16_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS16), 0, 0));
            sprTCS_Change(new object(), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
            sprTDS16A_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
            sprTDS26QB_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
            sprITR2SchdTR_Change(new object(), new ChangeEventArgs(new SpreadView(sprITR2SchdTR), 0, 0));
            // The handler is reattached only after the synthetic change calls. Any change those
            // handlers make to the return-type combo therefore does not trigger it either.
            cboReturnType.SelectedIndexChanged += cboReturnType_SelectedIndexChanged;
        }

        /// <summary>
        /// Fills four areas in turn: the FSI grid, the TR grid with its total fields, the section
        /// 35 grid, and the 5A spouse grid with its combo. Each area is skipped when its top-level
        /// section in the JSON is null. The one exception is the TR grid's change handler, which is
        /// called in every case. The sections are independent, so their order only matters for that
        /// handler call, which comes after the TR area.
        /// </summary>
        private void ImportScheduleFSI_TR_ESR_Schedule5A2014(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short Cnt, Cou;
            string MyC, cName, ITRName;
            // Cnt is the next free row of the FSI grid and runs across all entries. The rows for
            // one country therefore follow directly after the rows of the previous country.
            if (!Information.IsNothing((object)ITR3.ScheduleFSI))
            {
                Cnt = 0;
                // Each detail entry carries one country's name, code and tax identification
                // number, plus up to four income-head blocks.
                foreach (BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson SchFSIS in ITR3.ScheduleFSI.ScheduleFSIDtls)
                {
                    if (Cnt >= sprITR2SchdTR_Sheet1.RowCount)
                    {
                        FarPoint.Win.Spread.SheetView withBlock = sprITR2SchdTR_Sheet1;
                        withBlock.RowCount = withBlock.RowCount + 5;
                    }
                    // These three identifiers are read once per entry and repeated in columns 0 to
                    // 2 of every row that entry produces.
                    ITRName = SchFSIS.CountryName;
                    MyC = SchFSIS.CountryCodeExcludingIndia;
                    cName = SchFSIS.TaxIdentificationNo;


                    // Each entry yields one row per income head present, in the fixed order
                    // salary, house property, capital gain, other sources; absent heads leave no
                    // gap. Example: an entry with salary and other sources, followed by one with
                    // capital gain only, fills rows 0 and 1 for the first country ("Salary",
                    // "Other Sources") and row 2 for the second ("Capital Gain"). Cnt ends at 3.
                    if (!Information.IsNothing((object)SchFSIS.IncFromSal))
                    {
                        // The grid grows by one row whenever the write position reaches its last
                        // row, so one row always remains below the written data. For example, with
                        // RowCount 5, writing at Cnt 4 first raises RowCount to 6.
                        if (Cnt >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView withBlock = sprITR2SchdFSI_Sheet1;
                            withBlock.RowCount = withBlock.RowCount + 1;
                        }
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 0].Text = ITRName;
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 1].Text = MyC;
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 2].Text = cName;
                        // Column 3 holds the head label and columns 4 to 7 hold the four amounts
                        // converted to text. Column 8 holds the relief section string exactly as
                        // given in the JSON.
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 3].Text = "Salary";
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 4].Text = Conversions.ToString(SchFSIS.IncFromSal.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 5].Text = Conversions.ToString(SchFSIS.IncFromSal.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 6].Text = Conversions.ToString(SchFSIS.IncFromSal.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 7].Text = Conversions.ToString(SchFSIS.IncFromSal.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 8].Text = SchFSIS.IncFromSal.DTAAReliefUs90or90A;
                        // Cnt advances only when a row is actually written, so after the loop it
                        // equals the number of FSI rows filled.
                        Cnt = (short)(Cnt + 1);
                    }
                    // This != null test behaves like the Information.IsNothing checks used for the
                    // other three heads. The row layout and growth rule are identical for all four
                    // heads.
                    if ((SchFSIS.IncFromHP != null))
                    {
                        if (Cnt >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView withBlock = sprITR2SchdFSI_Sheet1;
                            withBlock.RowCount = withBlock.RowCount + 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 0].Text = ITRName;
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 1].Text = MyC;
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 2].Text = cName;
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 3].Text = "House Property";
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 4].Text = Conversions.ToString(SchFSIS.IncFromHP.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 5].Text = Conversions.ToString(SchFSIS.IncFromHP.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 6].Text = Conversions.ToString(SchFSIS.IncFromHP.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 7].Text = Conversions.ToString(SchFSIS.IncFromHP.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 8].Text = SchFSIS.IncFromHP.DTAAReliefUs90or90A;
                        Cnt = (short)(Cnt + 1);
                    }
                    if (!Information.IsNothing((object)SchFSIS.IncCapGain))
                    {
                        if (Cnt >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView withBlock = sprITR2SchdFSI_Sheet1;
                            withBlock.RowCount = withBlock.RowCount + 1;
                        }

                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 0].Text = ITRName;
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 1].Text = MyC;
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 2].Text = cName;
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 3].Text = "Capital Gain";
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 4].Text = Conversions.ToString( SchFSIS.IncCapGain.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 5].Text = Conversions.ToString(SchFSIS.IncCapGain.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 6].Text = Conversions.ToString(SchFSIS.IncCapGain.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 7].Text = Conversions.ToString(SchFSIS.IncCapGain.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 8].Text = SchFSIS.IncCapGain.DTAAReliefUs90or90A;
                        Cnt = (short)(Cnt + 1);
                    }
                    if (!Information.IsNothing((object)SchFSIS.IncOthSrc))
                    {
                        if (Cnt >= (sprITR2SchdFSI_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView withBlock = sprITR2SchdFSI_Sheet1;
                            withBlock.RowCount = withBlock.RowCount + 1;
                        }
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 0].Text = ITRName;
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 1].Text = MyC;
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 2].Text = cName;
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 3].Text = "Other Sources";
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 4].Text = Conversions.ToString(SchFSIS.IncOthSrc.IncFrmOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 5].Text = Conversions.ToString(SchFSIS.IncOthSrc.TaxPaidOutsideInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 6].Text = Conversions.ToString(SchFSIS.IncOthSrc.TaxPayableinInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 7].Text = Conversions.ToString(SchFSIS.IncOthSrc.TaxReliefinInd);
                        sprITR2SchdFSI_Sheet1.Cells[(int)Cnt, 8].Text = SchFSIS.IncOthSrc.DTAAReliefUs90or90A;
                        Cnt = (short)(Cnt + 1);
                    }
                }
            }
            // https://incometaxindia.gov.in/Tutorials/37.%20Schedule%20TR%20(for%20small%20and%20medium-sized%20taxpayers).pdf
            if (!Information.IsNothing((object)ITR3.ScheduleTR1))
            {
                // Within an existing ScheduleTR1, the list of TR entries is optional. The total
                // fields further down are written whenever ScheduleTR1 exists, even when it has no
                // entries.
                if (!Information.IsNothing((object)ITR3.ScheduleTR1.ScheduleTR))
                {
                    Cou = 0;
                    // Cou restarts at 0 and writes one row per entry from the top. The grid grows
                    // by one row only when Cou equals RowCount, so unlike the FSI grid it can end
                    // with every row used. For example, with RowCount 2 and three entries, the
                    // third write first raises RowCount to 3.
                    foreach (BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleTR1Json.ScheduleTRJson TR in ITR3.ScheduleTR1.ScheduleTR)
                    {
                        if (Cou >= sprITR2SchdTR_Sheet1.RowCount)
                        {
                            FarPoint.Win.Spread.SheetView withBlock = sprITR2SchdTR_Sheet1;
                            withBlock.RowCount = withBlock.RowCount + 1;
                        }
                        sprITR2SchdTR_Sheet1.Cells[(int)Cou, 0].Text = TR.CountryName;
                        sprITR2SchdTR_Sheet1.Cells[(int)Cou, 1].Text = TR.CountryCodeExcludingIndia;
                        sprITR2SchdTR_Sheet1.Cells[(int)Cou, 2].Text = TR.TaxIdentificationNo;
                        sprITR2SchdTR_Sheet1.Cells[(int)Cou, 3].Text = Conversions.ToString(TR.TaxPaidOutsideIndia);
                        sprITR2SchdTR_Sheet1.Cells[(int)Cou, 4].Text = Conversions.ToString(TR.TaxReliefOutsideIndia);
                        // Country name, code, identification number and the relief section are
                        // copied as strings. The two amounts in columns 3 and 4 are converted with
                        // Conversions.ToString.
                        sprITR2SchdTR_Sheet1.Cells[(int)Cou, 5].Text = TR.ReliefClaimedUsSection;
                        Cou = (short)(Cou + 1);
                    }
                }

                // The total tax paid outside India, the two relief totals and the refunded amount
                // go into text boxes as converted text. The flag and the assessment-year value are
                // assigned as strings without conversion.
                txtTotTaxOnFSI.Text = Conversions.ToString(ITR3.ScheduleTR1.TotalTaxPaidOutsideIndia);
                txtTotIncDTAAppl.Text = Conversions.ToString(ITR3.ScheduleTR1.TaxReliefOutsideIndiaDTAA);
                txtTotIncDTANotAppl.Text = Conversions.ToString(ITR3.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA);
                cboTR.Text = ITR3.ScheduleTR1.TaxPaidOutsideIndFlg;
                txtTotalTaxRefund.Text = Conversions.ToString(ITR3.ScheduleTR1.AmtTaxRefunded);
                txtTaxReliefAY.Text = ITR3.ScheduleTR1.AssmtYrTaxRelief;
            }

            // This runs the TR grid's change handler even when ScheduleTR1 is absent, so the
            // handler may see a grid that this method did not fill.
            sprITR2SchdTR_Change(new object(), new ChangeEventArgs(new SpreadView(sprITR2SchdTR), 0, 0));
            if ((ITR3.ScheduleESR != null))
            {
                // Rows 0 to 8 of the section 35 grid each take one subsection, in the order
                // Section35_1_i, Section35_1_ii, Section35_1_iia, Section35_1_iii, Section35_1_iv,
                // Section35_2AA, Section35_2AB, Section35_CCC, Section35_CCD. Column 1 receives
                // AmtDebPL, column 2 AmtUs35Allowable and column 3 ExcessAmtOverDebPL; column 0 is
                // never written. Only ScheduleESR itself is null-checked, so DeductionUs35, all
                // nine subsections and each DeductUs35 must be present, or a
                // NullReferenceException ends the import here. Cells get typed Value assignments
                // rather than Text, unlike the other grids in this method.
                sprDeduction35_Sheet1.Cells[0, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[0, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[0, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_i.DeductUs35.ExcessAmtOverDebPL;

                sprDeduction35_Sheet1.Cells[1, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[1, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[1, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_ii.DeductUs35.ExcessAmtOverDebPL;

                sprDeduction35_Sheet1.Cells[2, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[2, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[2, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iia.DeductUs35.ExcessAmtOverDebPL;

                sprDeduction35_Sheet1.Cells[3, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[3, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[3, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iii.DeductUs35.ExcessAmtOverDebPL;

                sprDeduction35_Sheet1.Cells[4, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[4, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[4, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_1_iv.DeductUs35.ExcessAmtOverDebPL;

                sprDeduction35_Sheet1.Cells[5, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[5, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[5, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AA.DeductUs35.ExcessAmtOverDebPL;

                sprDeduction35_Sheet1.Cells[6, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[6, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[6, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_2AB.DeductUs35.ExcessAmtOverDebPL;

                sprDeduction35_Sheet1.Cells[7, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[7, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[7, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCC.DeductUs35.ExcessAmtOverDebPL;

                sprDeduction35_Sheet1.Cells[8, 1].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtDebPL;
                sprDeduction35_Sheet1.Cells[8, 2].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.AmtUs35Allowable;
                sprDeduction35_Sheet1.Cells[8, 3].Value = ITR3.ScheduleESR.DeductionUs35.Section35_CCD.DeductUs35.ExcessAmtOverDebPL;
            }

            if (!Information.IsNothing((object)ITR3.Schedule5A2014))
            {
                // A present Schedule5A2014 sets cboSch5A to "Yes". When the schedule is absent,
                // the combo is left as it was.
                cboSch5A.Text = "Yes";
                // Spouse name goes to row 0, column 2; PAN to row 1, column 2; and Aadhaar to row
                // 1, column 4.
                sprITR2Sch5A_Sheet1.Cells[0, 2].Text = ITR3.Schedule5A2014.NameOfSpouse;
                sprITR2Sch5A_Sheet1.Cells[1, 2].Text = ITR3.Schedule5A2014.PANOfSpouse;
                sprITR2Sch5A_Sheet1.Cells[1, 4].Text = ITR3.Schedule5A2014.AadhaarOfSpouse;

                // Rows 3 to 6 take the house property, business, capital gain and other sources
                // heads, each written only when present. Columns 2 to 5 hold income received under
                // the head, the amount apportioned to the spouse, TDS deducted and the TDS
                // apportioned to the spouse, all converted to text.
                if (!Information.IsNothing((object)ITR3.Schedule5A2014.HPHeadIncome))
                {
                    sprITR2Sch5A_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse);
                }
                if (!Information.IsNothing((object)ITR3.Schedule5A2014.BusHeadIncome))
                {
                    sprITR2Sch5A_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.BusHeadIncome.TDSApprndOfSpouse);
                }
                if (!Information.IsNothing((object)ITR3.Schedule5A2014.CapGainHeadIncome))
                {
                    sprITR2Sch5A_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse);
                }
                if (!Information.IsNothing((object)ITR3.Schedule5A2014.OtherSourcesHeadIncome))
                {
                    sprITR2Sch5A_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead);
                    sprITR2Sch5A_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse);
                    sprITR2Sch5A_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted);
                    sprITR2Sch5A_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse);
                }
                // The total row 7 uses the same four columns but has no null check, so a
                // Schedule5A2014 without TotalHeadIncome throws a NullReferenceException here.
                sprITR2Sch5A_Sheet1.Cells[7, 2].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead);
                sprITR2Sch5A_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse);
                sprITR2Sch5A_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted);
                sprITR2Sch5A_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse);
            }
        }
    }
}
