/*
 * Event handlers and helpers that keep the form's spreadsheets and text boxes in step with each
 * other. ClassificationCode rebuilds a row's column-2 combo from the category in column 1, while
 * GetProjectCode turns a short code back into the "description-code" text those combos show.
 * Advance handlers add a row when the user moves past a sheet's end; MouseDown and MouseHover
 * handlers record the touched spread in the shared TPITRMod1.activeSpread; Enter and Leave pairs
 * expand and shrink spreads. TextChanged and Change handlers recompute derived totals through
 * Conversion.Val, which reads blank or non-numeric text as 0.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_24
    {       
        /// <summary>
        /// Rebuilds the code drop-down in column 2 of row intR so that it offers only the codes
        /// that belong to the category chosen in column 1 of that row.
        /// </summary>
        void ClassificationCode(short intR)
        {
            string[] strName;
            ComboBoxCellType ctyp = new ComboBoxCellType();
            ctyp.ListWidth = 0;
            ctyp.MaxDrop = 15;
            // Editable lets a value be typed into the cell as well as picked from the list.
            ctyp.Editable = true;
            // Column 2 is cleared first, so a code picked under the row's previous category does
            // not survive a category change.
            sprProjectOrInstDtls.Sheets[0].Cells[Convert.ToInt32(intR), 2].Text = "";
            string strClassification;
            strClassification = sprProjectOrInstDtls.Sheets[0].Cells[Convert.ToInt32(intR), 1].Text;
            // Matching is exact and case-sensitive; any other text, including an empty cell,
            // reaches the default branch, and the combo gets a null item list.
            switch (strClassification)
            {
                case "CHARITABLERELIGIOUS":
                    // Each item is "description-code", with the short code after the last hyphen;
                    // these strings match the texts GetProjectCode returns for the same codes.
                    strName = new string[] { "Relief of the poor-iA","Education-iB", "Medical Relief-iC",
                        "Preservation of environment including watersheds, forests and  wildlife-iD",
                        "Preservation of monuments or places or objects of artistic or historic interest-iE",
                        "Object of general public utility-iF",
                        "YOGA-YOGA","Religious-RELIGIOUS"
                };
                    break;
                case "RESEARCH":
                    strName = new string[] { "Scientific Research-iiiA", "Social Research-iiiB" ,
                        "Statistical research-iiiC","Any other research-iiiD"
                };
                    break;
                case "NEWSAGENCY":
                    strName = new string[] {"News Agency-NEWSAGENCY"};
                    break;
                case "PROFESSIONALBODIES":
                    strName = new string[] {"Law-vA","Medicine-vB","Accountancy-vC","Engineering-vD","Architecture-vE",
                        "Company secretaries-vF","Chemistry-vG","Materials management-vH","Town planning-vI","Any other profession-vJ"
                };
                    break;
                case "TRADEUNION":
                    strName = new string[] {"Trade union-TRADEUNION"
                    };
                    break;
                case "POLITICAL":
                    strName = new string[] {"Political party-POLITICAL_PARTY"
                    };
                    break;
                case "ELECTORALTRUST":
                    strName = new string[] {"Electoral trust-ELECTORALTRUST"
                    };
                    break;
                case "OTHERS":
                    strName = new string[] {"Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA",
                        "Infrastructure Debt fund u/s 1047-ixB","Any other-OTH"
                     };
                    break;

                default:
                    strName = null;
                    break;
            }
            // The same ComboBoxCellType instance is built fresh on every call, so each row gets
            // its own cell type and list.
            ctyp.Items = strName;
            sprProjectOrInstDtls.Sheets[0].Cells[Convert.ToInt32(intR), 2].CellType = ctyp;
        }
        /// <summary>
        /// Maps a short code to its "description-code" display text, for example "vC" to
        /// "Accountancy-vC" and "POLITICAL_PARTY" to "Political party-POLITICAL_PARTY". Matching is
        /// exact and case-sensitive, and an unknown or empty code returns null rather than an empty
        /// string, so callers must expect null.
        /// </summary>
        private string GetProjectCode(string strCode)
        {
            string strClassificationCode = "";
            switch (strCode)
            {
                case "iA":
                    strClassificationCode = "Relief of the poor-iA";
                    break;
                case "iB":
                    strClassificationCode = "Education-iB";
                    break;
                case "iC":
                    strClassificationCode = "Medical Relief-iC";
                    break;
                case "iD":
                    strClassificationCode = "Preservation of environment including watersheds, forests and  wildlife-iD";
                    break;
                case "iE":
                    strClassificationCode = "Preservation of monuments or places or objects of artistic or historic interest-iE";
                    break;
                case "iF":
                    strClassificationCode = "Object of general public utility-iF";
                    break;
                case "iG":
                    strClassificationCode = "Development of khadi or village industries-iG";
                    break;
                case "RELIGIOUS":
                    strClassificationCode = "Religious-RELIGIOUS";
                    break;
                case "iiiA":
                    strClassificationCode = "Scientific Research-iiiA";
                    break;
                case "iiiB":
                    strClassificationCode = "Social Research-iiiB";
                    break;
                case "iiiC":
                    strClassificationCode = "Statistical research-iiiC";
                    break;
                case "iiiD":
                    strClassificationCode = "Any other research-iiiD";
                    break;
                case "NEWSAGENCY":
                    strClassificationCode = "News Agency-NEWSAGENCY";
                    break;
                case "vA":
                    strClassificationCode = "Law-vA";
                    break;
                case "vB":
                    strClassificationCode = "Medicine-vB";
                    break;
                case "vC":
                    strClassificationCode = "Accountancy-vC";
                    break;
                case "vD":
                    strClassificationCode = "Engineering-vD";
                    break;
                case "vE":
                    strClassificationCode = "Architecture-vE";
                    break;
                case "vF":
                    strClassificationCode = "Company secretaries-vF";
                    break;
                case "vG":
                    strClassificationCode = "Chemistry-vG";
                    break;
                case "vH":
                    strClassificationCode = "Materials management-vH";
                    break;
                case "vI":
                    strClassificationCode = "Town planning-vI";
                    break;
                case "vJ":
                    strClassificationCode = "Any other profession-vJ";
                    break;
                case "TRADEUNION":
                    strClassificationCode = "Trade union-TRADEUNION";
                    break;
                case "POLITICAL_PARTY":
                    strClassificationCode = "Political party-POLITICAL_PARTY";
                    break;
                case "ELECTORALTRUST":
                    strClassificationCode = "Electoral trust-ELECTORALTRUST";
                    break;
                case "ixA":
                    strClassificationCode = "Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA";
                    break;
                case "ixB":
                    strClassificationCode = "Infrastructure Debt fund u/s 1047-ixB";
                    break;
                case "OTH":
                    strClassificationCode = "Any Other-OTH";
                    break;
                // An unrecognised code gives null, not "", so a caller writing the result into a
                // cell or comparing it needs to handle null.
                default:
                    strClassificationCode = null;
                    break;
            }
            return strClassificationCode;
        }        
        /// <summary>
        /// Advance fires when the user moves off the edge of the sheet; only forward movement
        /// (AdvanceNext) appends one empty row, so typing can go on without the sheet being sized
        /// in advance. Moving backward past the start changes nothing.
        /// </summary>
        private void sprDtlsSHEndPreviousYearUC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprDtlsSHEndPreviousYearUC.Sheets[0].RowCount++;
        }
        /// <summary>
        /// Same forward-only row growth as the handler above, applied to this spread.
        /// </summary>
        private void sprDtlsEquityShareEndPrvYr_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprDtlsEquityShareEndPrvYr.Sheets[0].RowCount++;
        }
        private void sprSHDtlsAnyTimePrevYearUC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSHDtlsAnyTimePrevYearUC.Sheets[0].RowCount++;
        }
        private void sprRegApprUnderITADtls_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprRegApprUnderITADtls.Sheets[0].RowCount++;
        }
        private void sprRegApprUnderOthITADtls_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprRegApprUnderOthITADtls.Sheets[0].RowCount++;
        }
        /// <summary>
        /// Each of these Advance handlers grows exactly its own spread by one row, and never more
        /// than one per event.
        /// </summary>
        private void sprFirm_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprFirm.Sheets[0].RowCount++;
        }
        private void sprUnlisted_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprUnlisted.Sheets[0].RowCount++;
        }
        private void sprBankForeign_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprBankForeign.Sheets[0].RowCount++;
        }
        private void sprSchduleIE3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchduleIE3.Sheets[0].RowCount++;
        }
        private void sprSchduleIE4_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchduleIE4.Sheets[0].RowCount++;
        }
        private void sprOSOther_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprOSOther.Sheets[0].RowCount++;
        }
        private void sprBusinessActivity_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprBusinessActivity.Sheets[0].RowCount++;
        }
        /// <summary>
        /// Grows the details sheet that btnSchAI_Click opens, so the user can add as many rows as
        /// needed.
        /// </summary>
        private void sprITRDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRDetails.Sheets[0].RowCount++;
        }

        /// <summary>
        /// Moves the shared details group box onto TabPage11, brings it to the top of that tab, and
        /// shows it. The tag is set before ITRDetailsSheet is called, so it is already in place
        /// when that method runs.
        /// </summary>
        private void btnSchAI_Click(object sender, EventArgs e)
        {
            TabPage11.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = "AI_OthInc";
            ITRDetailsSheet();
        }
        private void cboReturnFurnished_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Passes the visible text, not the selected index, so the list is keyed on the wording
            // of the chosen item.
            ListExemptionClaimed(cboReturnFurnished.Text);
        }
        private void txtGrossTaxLiability_TextChanged(object sender, EventArgs e)
        {
            // Net equals gross minus relief, for example "1000" and "250" give "750". This handler
            // recomputes only when the gross box changes, and a non-numeric entry counts as 0.
            txtNetTaxLiability.Text = Convert.ToString(Conversion.Val(txtGrossTaxLiability.Text) - Conversion.Val(txtTotalRelief.Text));
        }
        /// <summary>
        /// Records this spread as TPITRMod1.activeSpread on any mouse press, so code that acts on
        /// the active spread targets the one last clicked.
        /// </summary>
        private void sprDtlsSHEndPreviousYearUC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsSHEndPreviousYearUC;
        }
        private void sprDtlsEquityShareEndPrvYr_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDtlsEquityShareEndPrvYr;
        }
        private void sprSHDtlsAnyTimePrevYearUC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSHDtlsAnyTimePrevYearUC;
        }
        /// <summary>
        /// After a combo pick, text such as "AB - Some name" is split at every hyphen. The first
        /// part, trimmed, stays in column 0 as "AB", and the second part goes to column 1 as "Some
        /// name". Any text after a second hyphen is dropped. Text without a hyphen is left alone,
        /// and the focus moves to column 2 in either case.
        /// </summary>
        private void sprSchITR2FA2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string strSplitText = "";
            if (sprSchITR2FA2.Sheets[0].Cells[e.Row, 0].Text.Contains("-"))
            {
                strSplitText = sprSchITR2FA2.Sheets[0].Cells[e.Row, 0].Text;
                // Split is called twice on the same string, once for each part; both calls give
                // the same array.
                sprSchITR2FA2.Sheets[0].Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strSplitText, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprSchITR2FA2.Sheets[0].Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strSplitText, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
            sprSchITR2FA2.Sheets[0].SetActiveCell(e.Row, 2);
        }
        /// <summary>
        /// Same split-and-advance behaviour as the handler above, applied to this spread.
        /// </summary>
        private void sprSchITR2FA3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string strSplitText = "";
            if (sprSchITR2FA3.Sheets[0].Cells[e.Row, 0].Text.Contains("-"))
            {
                strSplitText = sprSchITR2FA3.Sheets[0].Cells[e.Row, 0].Text;
                sprSchITR2FA3.Sheets[0].Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strSplitText, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprSchITR2FA3.Sheets[0].Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strSplitText, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
            sprSchITR2FA3.Sheets[0].SetActiveCell(e.Row, 2);
        }
        /// <summary>
        /// Same split-and-advance behaviour, for this third spread.
        /// </summary>
        private void sprSchITR2FA4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string strSplitText = "";
            if (sprSchITR2FA4.Sheets[0].Cells[e.Row, 0].Text.Contains("-"))
            {
                strSplitText = sprSchITR2FA4.Sheets[0].Cells[e.Row, 0].Text;
                sprSchITR2FA4.Sheets[0].Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strSplitText, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprSchITR2FA4.Sheets[0].Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strSplitText, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
            sprSchITR2FA4.Sheets[0].SetActiveCell(e.Row, 2);
        }
        /// <summary>
        /// This spread is registered as active on hover rather than on click, so merely passing the
        /// pointer over it is enough to change TPITRMod1.activeSpread.
        /// </summary>
        private void sprExmpIncomeUS1021_MouseHover(object sender, EventArgs e)
        {
            TPITRMod1.activeSpread = sprExmpIncomeUS1021;
        }
        private void sprExmptIncomeUS1023C_MouseHover(object sender, EventArgs e)
        {
            TPITRMod1.activeSpread = sprExmptIncomeUS1023C;
        }
        /// <summary>
        /// Net asset value equals fair market value minus liabilities, for example 1000 - 200 =
        /// 800. Writing the result raises txtNetValAsst's TextChanged handler, which in turn
        /// recomputes accreted income.
        /// </summary>
        private void txtFMVTotTrustInst_TextChanged(object sender, EventArgs e)
        {
            txtNetValAsst.Text = Convert.ToString(Conversion.Val(txtFMVTotTrustInst.Text) - Conversion.Val(txtLessTotLiaTrustInst.Text));
        }
        private void txtFMVAsstAcqrdRfrdSec101_TextChanged(object sender, EventArgs e)
        {
            // Sums the three asset values, for example 100 + 200 + 50 = 350. Any blank box counts
            // as 0.
            txtFMVTotal.Text = Convert.ToString(Conversion.Val(txtFMVAsstAcqrdRfrdSec101.Text) + Conversion.Val(txtFMVAsstAcqPeriodFromDateCrtn.Text)
                + Conversion.Val(txtFMVAsstTrnfsrdSec115TD2.Text));
        }
        private void txtNetValAsst_TextChanged(object sender, EventArgs e)
        {
            // Accreted income equals net value minus the total and minus the liability, for
            // example 800 - 350 - 100 = 350. It is recomputed each time txtNetValAsst changes,
            // including when the handler above writes to it.
            txtAccretedIncomeSection115TD.Text = Convert.ToString(Conversion.Val(txtNetValAsst.Text) - Conversion.Val(txtFMVTotal.Text) - Conversion.Val(txtLiabilityRespectofAsset4Above.Text));
        }
        private void txtAddIncPay115TDMarginalRate_TextChanged(object sender, EventArgs e)
        {
            // Adds the interest payable to the additional income, for example 500 + 40 = 540; this
            // recomputes only when the additional income box changes.
            txtAddIncIntstPayb.Text = Convert.ToString(Conversion.Val(txtAddIncPay115TDMarginalRate.Text) + Conversion.Val(txtInterestPayable115TE.Text));
        }


        /// <summary>
        /// Enter and Leave handlers come in pairs, so each spread expands while it has focus and
        /// shrinks back when focus leaves.
        /// </summary>
        private void sprSchITR2FAA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FAA);
        }
        private void sprSchITR2FAA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FAA);
        }
        /// <summary>
        /// The B to G handlers are named sprSchITR2FA* but resize the sprITR2SchFA* controls, so
        /// these handlers are wired by event and not by matching names.
        /// </summary>
        private void sprSchITR2FAb_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAB);
        }
        private void sprSchITR2FAb_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAB);
        }
        private void sprSchITR2FAC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAC);
        }
        private void sprSchITR2FAC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAC);
        }
        private void sprSchITR2FAD_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAD);
        }
        private void sprSchITR2FAD_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAD);
        }
        private void sprSchITR2FAE_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAE);
        }
        private void sprSchITR2FAE_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAE);
        }
        private void sprSchITR2FAF_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAF);
        }
        private void sprSchITR2FAF_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAF);
        }

        private void sprSchITR2FAG_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAG);
        }
        private void sprSchITR2FAG_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAG);
        }

        private void sprSchITR2FA2_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA2);
        }
        private void sprSchITR2FA2_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA2);
        }
        private void sprSchITR2FA3_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA3);
        }
        private void sprSchITR2FA3_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA3);
        }
        private void sprSchITR2FA4_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA4);
        }
        private void sprSchITR2FA4_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA4);
        }

        /// <summary>
        /// Resets the total to 0 and re-adds column 1 over rows 0 to NonEmptyRowCount - 1 on every
        /// change. For example, rows of 100, a blank and 250 give "350", because blank cells read
        /// as 0.
        /// </summary>
        private void sprOSPTI_Change(object sender, ChangeEventArgs e)
        {
            txtOS_SI_PassIncome.Text = Convert.ToString(0);
            for (short intR = 0; intR <= sprOSPTI.Sheets[0].NonEmptyRowCount - 1; intR++)
                txtOS_SI_PassIncome.Text = Convert.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(sprOSPTI.Sheets[0].Cells[intR, 1].Value));
        }
        /// <summary>
        /// Same reset-and-resum pattern, reading column 4; the result always reflects the whole
        /// sheet rather than only the edited cell.
        /// </summary>
        private void sprSch115TDetail_Change(object sender, ChangeEventArgs e)
        {
            txtTaxIntstPaid.Text = Convert.ToString(0);
            for (short intR = 0; intR <= sprSch115TDetail.Sheets[0].NonEmptyRowCount - 1; intR++)
                txtTaxIntstPaid.Text = Convert.ToString(Conversion.Val(txtTaxIntstPaid.Text) + Conversion.Val(sprSch115TDetail.Sheets[0].Cells[intR, 4].Value));
        }
        /// <summary>
        /// Each MouseDown handler here points TPITRMod1.activeSpread at its own spread, so the last
        /// click decides which spread shared code acts on.
        /// </summary>
        private void sprOSSI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSSI;
        }
        private void sprOSPTI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSPTI;
        }
        private void sprOS2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS2;
        }
        /// <summary>
        /// The applicability check runs only while blnMMR is true; otherwise, editing this box has
        /// no further effect here.
        /// </summary>
        private void txtAggregateBTI17_TextChanged(object sender, EventArgs e)
        {
            if (blnMMR)
                Applicability_PartBTIB1();
        }
    }
}
