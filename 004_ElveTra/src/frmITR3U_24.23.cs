/*
 * Event handlers and helpers for one form, built on FarPoint Spread sheets and WinForms controls.
 * Edits in two sheets rerun a per-row chain of products, a minimum, a maximum, a sum and a
 * difference, and several sheets grow a row or column when the user advances past the end.
 * Mouse-down handlers record the last clicked spread in the shared TPITRMod1.activeSpread, and
 * Enter/Leave pairs call MaximiseSpread and MinimisedSprad. SavePL_BS_DetailsinFin replaces an
 * assessee's FinAmountDetails rows for TPITRMod1.strFY with rows built from six in-memory tables.
 * Text-change and combo handlers cap amount totals and enable, disable or zero dependent inputs.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using VB = Microsoft.VisualBasic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {

        #region "Cal_Capital115AD"
        /// <summary>
        /// Recomputes one row of sprCG115AD_Sheet1, where each column is derived from those to its
        /// left, so the steps must keep this order: 5, 10, 8, 6, 12, 13. Example: col3=100, col4=50
        /// on a "BE" row gives col5=5000; col9=30 gives col10=3000; col8=min(3000,5000)=3000;
        /// col7=3500 gives col6=max(3000,3500)=3500; col11=200 gives col12=3700;
        /// col13=5000-3700=1300.
        /// </summary>
        private void Cal_Capital115AD(short intRow)
        {
            // The comparison is case-sensitive, so only a first cell of exactly "BE" derives
            // column 5 from columns 3 and 4; any other row keeps the column 5 value already in the
            // cell.
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 0].Value, "BE", false))
            {
                sprCG115AD_Sheet1.Cells[intRow, 5].Value = Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value);
            }
            // Column 5 is rounded for every row, whether it was just computed or typed in.
            sprCG115AD_Sheet1.Cells[intRow, 5].Value = System.Math.Round(Conversions.ToDouble(sprCG115AD_Sheet1.Cells[intRow, 5].Value));
            // Column 10 is column 3 times column 9, rounded; blank or non-numeric cells count as 0
            // through Val.
            sprCG115AD_Sheet1.Cells[intRow, 10].Value = System.Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value));
            var _with38 = sprCG115AD_Sheet1;
            {
                // withBlock is the same sheet object as sprCG115AD_Sheet1, so reads and writes
                // below act on a single sheet.
                var withBlock = _with38;
                // Column 8 is the smaller of columns 10 and 5; when they are equal, column 10 is
                // used, which holds the same value.
                withBlock.Cells[intRow, 8].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value) > Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value)));
                // Column 6 is the larger of column 8 (just written) and column 7, then rounded, so
                // column 8 must be set before this line.
                withBlock.Cells[intRow, 6].Value = Math.Round(Conversion.Val(Microsoft.VisualBasic.Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value) < Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value))));
                withBlock.Cells[intRow, 12].Value = System.Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value));
                // Column 13 is what is left of column 5 after column 12 and can come out negative
                // when column 12 exceeds it.
                withBlock.Cells[intRow, 13].Value = System.Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value) - Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value));
            }
        }
        #endregion

        #region "Cal_Capital112A"
        /// <summary>
        /// Same row chain as Cal_Capital115AD, run on sprCG112A_Sheet1, but column 5 is rounded
        /// only on "BE" rows, and column 6 is stored without rounding.
        /// </summary>
        private void Cal_Capital112A(short intRow)
        {
            if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[intRow, 0].Value, "BE", false))
            {
                // Only a row whose first cell is exactly "BE" gets column 5 recomputed as column 3
                // times column 4, rounded; other rows keep the value the user typed.
                sprCG112A_Sheet1.Cells[intRow, 5].Value = System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 4].Value));
            }
            sprCG112A_Sheet1.Cells[intRow, 10].Value = System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 9].Value));
            var _with39 = sprCG112A_Sheet1;
            {
                var withBlock = _with39;
                // Column 8 is the smaller of columns 10 and 5. IIf evaluates both branches, which
                // here are only Val conversions.
                withBlock.Cells[intRow, 8].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value) > Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 10].Value)));
                // Column 6 is the larger of columns 8 and 7; it depends on column 8 from the
                // previous line.
                withBlock.Cells[intRow, 6].Value = RuntimeHelpers.GetObjectValue(Microsoft.VisualBasic.Interaction.IIf(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value) < Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 8].Value)));
                withBlock.Cells[intRow, 12].Value = System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 6].Value) + Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 11].Value));
                // Column 13 = column 5 minus column 12, rounded; for example 5000 - 3700 gives
                // 1300.
                withBlock.Cells[intRow, 13].Value = System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 5].Value) - Conversion.Val(sprCG112A_Sheet1.Cells[intRow, 12].Value));
            }
        }
        #endregion

        /// <summary>
        /// Recalculates the edited row on each edit change in sprCG115AD.
        /// </summary>
        private void sprCG115AD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // The checked cast throws OverflowException for a row index above 32767, because
            // Cal_Capital115AD takes a short.
            Cal_Capital115AD(checked((short)e.Row));
        }

        /// <summary>
        /// When the Advance event reports forward movement, one row is appended so entry can
        /// continue below the last row.
        /// </summary>
        private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with40 = sprCG115AD_Sheet1;
                _with40.RowCount = _with40.RowCount + 1;
            }
        }

        /// <summary>
        /// Paired with sprDirector_Leave: MaximiseSpread runs when focus enters the spread and
        /// MinimisedSprad when it leaves.
        /// </summary>
        private void sprDirector_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprDirector);
        }

        private void sprDirector_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprDirector);
        }

        /// <summary>
        /// Each MouseDown handler like this one overwrites the shared TPITRMod1.activeSpread, so it
        /// holds whichever registered spread was clicked last.
        /// </summary>
        private void sprclauseiv7provisio139iType_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprclauseiv7provisio139iType;
        }

        private void sprDirector_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDirector;
        }

        /// <summary>
        /// Advancing forward past the end of this sheet adds a column instead of a row, then passes
        /// the sheet to TPITRMod1.SprLandWidth once the column count has changed.
        /// </summary>
        private void sprLTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with41 = sprLTCGLand_Sheet1;
                _with41.ColumnCount = _with41.ColumnCount + 1;
                TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// Same column-growing step as sprLTCGLand_Advance, applied to sprSTCGLand_Sheet1.
        /// </summary>
        private void sprSTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var _with42 = sprSTCGLand_Sheet1;
                _with42.ColumnCount = _with42.ColumnCount + 1;
                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
            }
        }

        private void sprCGDeduction54_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54;
        }

        private void sprCGDeduction54B_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54B;
        }

        private void sprCGDeduction54D_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54D;
        }

        private void sprCGDeduction54EC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54EC;
        }

        private void sprCGDeduction54F_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54F;
        }

        private void sprCGDeduction54G_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54G;
        }

        private void sprCGDeduction54GA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54GA;
        }

        private void sprCGDeduction115F_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction115F;
        }

        /// <summary>
        /// Enter/Leave pair for spr80RA with the same MaximiseSpread/MinimisedSprad pattern as
        /// sprDirector.
        /// </summary>
        private void spr80RA_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(spr80RA);
        }

        private void spr80RA_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(spr80RA);
        }

        private void sprEIagri_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEIagri;
        }

        /// <summary>
        /// Enter/Leave pair for sprEmtDTAA; its MouseDown handler below also makes it the active
        /// spread.
        /// </summary>
        private void sprEmtDTAA_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprEmtDTAA);
        }

        private void sprEmtDTAA_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprEmtDTAA);
        }

        private void sprEmtDTAA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEmtDTAA;
        }

        private void sprCG112A_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG112A;
        }

        private void sprCG115AD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG115AD;
        }

        /// <summary>
        /// Column 7 of the edited row gets the smaller of columns 5 and 6, compared numerically
        /// through Val, but the original cell object is copied rather than the converted number.
        /// Example: 5 holds 800 and 6 holds 1200, so 7 becomes 800; on a tie, column 6 is copied.
        /// </summary>
        private void sprITR2SchdFSI_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = RuntimeHelpers.GetObjectValue(Microsoft.VisualBasic.Interaction.IIf(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value) < Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value), sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value, sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value));
        }

        /// <summary>
        /// Enter/Leave pair for sprIncChargebleIT3 with the same MaximiseSpread/MinimisedSprad
        /// pattern.
        /// </summary>
        private void sprIncChargebleIT3_Enter(object sender, System.EventArgs e)
        {
            MaximiseSpread(sprIncChargebleIT3);
        }

        private void sprIncChargebleIT3_Leave(object sender, System.EventArgs e)
        {
            MinimisedSprad(sprIncChargebleIT3);
        }

        /// <summary>
        /// Writes the profit-and-loss detail rows for one assessee and the financial year held in
        /// TPITRMod1.strFY, replacing whatever was stored before.
        /// </summary>
        private void SavePL_BS_DetailsinFin(long intFinAss)
        {
            // Deleting first makes the save a full replace; running the method twice leaves one
            // copy of the rows, not two.
            TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss + " And FY='" + TPITRMod1.strFY + "'";
            Connect.RunSql(TPITRMod1.strsql);
            // After the delete, the same filter matches no rows, so this table serves as an empty
            // template with the FinAmountDetails columns, and the query text is reused by
            // UpdateDataSet at the end.
            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss + " and FY='" + TPITRMod1.strFY + "'";
            DataTable DataTable1 = Connect.GetTable(TPITRMod1.strsql);
            DataRow DataRow1 = default(DataRow);

            //update PL_AOI
            for (int rowPL_AOI = 0; rowPL_AOI <= dtPL_AOI.Rows.Count - 1; rowPL_AOI++)
            {
                DataRow1 = DataTable1.NewRow();
                DataRow1["AssesseeNo"] = intFinAss.ToString();
                DataRow1["FY"] = TPITRMod1.strFY;
                // GetHeaderText turns a code such as "PL_AOI" into its label; any Description it
                // does not recognise is stored unchanged.
                DataRow1["Header"] = GetHeaderText(dtPL_AOI.Rows[rowPL_AOI]["Description"].ToString());
                DataRow1["BusinessName"] = "";
                DataRow1["AccountType"] = "PL";
                DataRow1["Discription"] = dtPL_AOI.Rows[rowPL_AOI]["Col1"].ToString();
                DataRow1["Amount"] = dtPL_AOI.Rows[rowPL_AOI]["Col2"].ToString(); ;
                DataTable1.Rows.Add(DataRow1);
            }

            // Same mapping for the other-expenses rows; the Header comes from each row's own
            // Description, not from the loop it sits in.
            for (int rowPL_OthEx = 0; rowPL_OthEx <= dtPL_OthEx.Rows.Count - 1; rowPL_OthEx++)
            {
                DataRow1 = DataTable1.NewRow();
                DataRow1["AssesseeNo"] = intFinAss.ToString();
                DataRow1["FY"] = TPITRMod1.strFY;
                DataRow1["Header"] = GetHeaderText(dtPL_OthEx.Rows[rowPL_OthEx]["Description"].ToString());
                DataRow1["BusinessName"] = "";
                DataRow1["AccountType"] = "PL";
                DataRow1["Discription"] = dtPL_OthEx.Rows[rowPL_OthEx]["Col1"].ToString();
                DataRow1["Amount"] = dtPL_OthEx.Rows[rowPL_OthEx]["Col2"].ToString(); ;
                DataTable1.Rows.Add(DataRow1);
            }
            // Same mapping for the rows of dtPL_BadD.
            for (int rowPL_BadD = 0; rowPL_BadD <= dtPL_BadD.Rows.Count - 1; rowPL_BadD++)
            {
                DataRow1 = DataTable1.NewRow();
                DataRow1["AssesseeNo"] = intFinAss.ToString();
                DataRow1["FY"] = TPITRMod1.strFY;
                DataRow1["Header"] = GetHeaderText(dtPL_BadD.Rows[rowPL_BadD]["Description"].ToString());
                DataRow1["BusinessName"] = "";
                DataRow1["AccountType"] = "PL";
                DataRow1["Discription"] = dtPL_BadD.Rows[rowPL_BadD]["Col1"].ToString();
                DataRow1["Amount"] = dtPL_BadD.Rows[rowPL_BadD]["Col2"].ToString(); ;
                DataTable1.Rows.Add(DataRow1);
            }

            for (int rowPL_OthBadD = 0; rowPL_OthBadD <= dtPL_OthBadD.Rows.Count - 1; rowPL_OthBadD++)
            {
                DataRow1 = DataTable1.NewRow();
                DataRow1["AssesseeNo"] = intFinAss.ToString();
                DataRow1["AY"] = TPITRMod1.strFY;
                DataRow1["Description"] = "PLBaddbts";
                DataRow1["Col1"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col1"].ToString();
                DataRow1["Col2"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col2"].ToString(); ;
                DataRow1["Col3"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col3"].ToString(); ;
                DataRow1["Col4"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col4"].ToString(); ;
                DataRow1["Col5"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col5"].ToString(); ;
                DataRow1["Col6"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col6"].ToString(); ;
                DataRow1["Col7"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col7"].ToString(); ;
                DataRow1["Col8"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col8"].ToString(); ;
                DataRow1["Col9"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col9"].ToString(); ;
                DataRow1["Col10"] = dtPL_OthBadD.Rows[rowPL_OthBadD]["Col10"].ToString(); ;
                DataRow1["ITRType"] = "";
                DataTable1.Rows.Add(DataRow1);
            }

            // Same mapping for dtPL_TR_OOR; AccountType is still "PL".
            for (int rowPL_OOR = 0; rowPL_OOR <= dtPL_TR_OOR.Rows.Count - 1; rowPL_OOR++)
            {
                DataRow1 = DataTable1.NewRow();
                DataRow1["AssesseeNo"] = intFinAss.ToString();
                DataRow1["FY"] = TPITRMod1.strFY;
                DataRow1["Header"] = GetHeaderText(dtPL_TR_OOR.Rows[rowPL_OOR]["Description"].ToString());
                DataRow1["BusinessName"] = "";
                DataRow1["AccountType"] = "PL";
                DataRow1["Discription"] = dtPL_TR_OOR.Rows[rowPL_OOR]["Col1"].ToString();
                DataRow1["Amount"] = dtPL_TR_OOR.Rows[rowPL_OOR]["Col2"].ToString(); ;
                DataTable1.Rows.Add(DataRow1);
            }

            // Same mapping for dtPL_TR_ODE; AccountType is still "PL".
            for (int rowPL_ODE = 0; rowPL_ODE <= dtPL_TR_ODE.Rows.Count - 1; rowPL_ODE++)
            {
                DataRow1 = DataTable1.NewRow();
                DataRow1["AssesseeNo"] = intFinAss.ToString();
                DataRow1["FY"] = TPITRMod1.strFY;
                DataRow1["Header"] = GetHeaderText(dtPL_TR_ODE.Rows[rowPL_ODE]["Description"].ToString());
                DataRow1["BusinessName"] = "";
                DataRow1["AccountType"] = "PL";
                DataRow1["Discription"] = dtPL_TR_ODE.Rows[rowPL_ODE]["Col1"].ToString();
                DataRow1["Amount"] = dtPL_TR_ODE.Rows[rowPL_ODE]["Col2"].ToString(); ;
                DataTable1.Rows.Add(DataRow1);
            }

            // All collected rows are written in one call through Connect.UpdateDataSet, using the
            // select text in TPITRMod1.strsql.
            Connect.UpdateDataSet(TPITRMod1.strsql, DataTable1);
        }

        /// <summary>
        /// Maps the six known codes to display labels and returns any other input unchanged, for
        /// example "PL_BadD" gives "Bad debts-PL Account" and "XYZ" gives "XYZ". Matching is exact
        /// and case-sensitive, and a null input comes back as null.
        /// </summary>
        public string GetHeaderText(string Header)
        {
            switch (Header)
            {
                case "PL_AOI":
                    Header = "Any other income-PL Account";
                    break;
                case "PL_OthEx":
                    Header = "Other Expences-PL Account";
                    break;
                case "PL_BadD":
                    Header = "Bad debts-PL Account";
                    break;
                case "PL_OthBadD":
                    Header = "PLBaddbts";
                    break;
                case "PL_TR_OOR":
                    Header = "Other operating revenues-Trading";
                    break;
                case "PL_TR_ODE":
                    Header = "Other direct expenses-Trading";
                    break;
            }

            return Header;
        }

        #region "cboSevenProvo_SelectedIndexChanged"
        /// <summary>
        /// Only an exact, case-sensitive "Yes" enables the three combo and text pairs; any other
        /// text, blank included, disables them and resets them, so the disabled fields hold empty
        /// combos and "0" amounts.
        /// </summary>
        private void cboSevenProvo_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
            {
                cboDiposited1Crore.Enabled = true;
                cboTravelExpenses.Enabled = true;
                cboElectric.Enabled = true;
                txtDiposited1Crore.Enabled = true;
                txtTravelExpenses.Enabled = true;
                txtElectric.Enabled = true;
            }
            else
            {
                cboDiposited1Crore.Enabled = false;
                cboTravelExpenses.Enabled = false;
                cboElectric.Enabled = false;
                txtDiposited1Crore.Enabled = false;
                txtTravelExpenses.Enabled = false;
                txtElectric.Enabled = false;
                cboDiposited1Crore.Text = "";
                cboTravelExpenses.Text = "";
                cboElectric.Text = "";
                // Setting "0" instead of an empty string keeps the text boxes numeric for any
                // later Val reads.
                txtDiposited1Crore.Text = Conversions.ToString(0);
                txtTravelExpenses.Text = Conversions.ToString(0);
                txtElectric.Text = Conversions.ToString(0);
            }
        }
        #endregion


        #region "txtHealthInsPremSlfFam_TextChanged"
        /// <summary>
        /// Caps the preventive check-up at 5000, then sets the total to premium plus check-up,
        /// capped at 25000. Example: premium 22000 with check-up 6000 becomes 22000 + 5000 = 27000,
        /// shown as 25000.
        /// </summary>
        private void txtHealthInsPremSlfFam_TextChanged(object sender, System.EventArgs e)
        {
            // The check-up cap is applied before the sum, so an over-limit check-up never adds
            // more than 5000 to the total.
            if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001)
            {
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
            }
            txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
            if (Conversion.Val(txtSelfAndFamily.Text) >= 25001)
            {
                txtSelfAndFamily.Text = Conversions.ToString(25000);
            }
        }
        #endregion


        #region "txtHlthInsPremSlfFamSrCtzn"
        /// <summary>
        /// Senior-citizen version: check-up capped at 5000, total includes medical expenses and is
        /// capped at 50000. Example: 30000 + 4000 + 20000 = 54000, shown as 50000.
        /// </summary>
        private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001)
            {
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
            }
            txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
            if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001)
            {
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
            }
        }
        #endregion


        #region "txtHlthInsPremParents"
        /// <summary>
        /// Parents' total follows the same caps as the self-and-family handler: check-up at most
        /// 5000, sum at most 25000.
        /// </summary>
        private void txtHlthInsPremParents_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001)
            {
                txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
            }
            txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
            if (Conversion.Val(txtParents.Text) >= 25001)
            {
                txtParents.Text = Conversions.ToString(25000);
            }
        }
        #endregion


        #region "txtHlthInsPremParentsSrCtzn"
        /// <summary>
        /// Parents' senior-citizen total: premium + capped check-up + medical expenses, capped at
        /// 50000. Example: 10000 + 7000 + 40000 becomes 10000 + 5000 + 40000 = 55000, shown as
        /// 50000.
        /// </summary>
        private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001)
            {
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
            }
            var Lcl_ParentsSeniorCitizen = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));

            // The uncapped sum is written first, and the cap check then reads it back from the
            // text box.
            txtParentsSeniorCitizen.Text = Lcl_ParentsSeniorCitizen;
            if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001)
            {
                txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
            }

        }
        #endregion

        #region "cboSeniorCitizenFlag_SelectedIndexChanged"
        /// <summary>
        /// Switches which self-and-family inputs are usable: "Yes" enables the senior-citizen
        /// fields, "No" enables the regular ones, and anything else disables both sets. Each
        /// disabled field is set to "0", so it reads as 0 in the totals computed from it.
        /// </summary>
        private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = true;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
                txtMedicalExpSlfFamSrCtzn.Enabled = true;
                txtHealthInsPremSlfFam.Enabled = false;
                txtPrevHlthChckUpSlfFam.Enabled = false;
                // The regular fields are zeroed when senior status is chosen, so amounts typed
                // earlier no longer show a value under the other set.
                txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
            }
            else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", false) == 0)
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = false;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
                txtMedicalExpSlfFamSrCtzn.Enabled = false;
                // Choosing "No" clears all three senior-citizen fields, including medical
                // expenses, which have no regular counterpart.
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtHealthInsPremSlfFam.Enabled = true;
                txtPrevHlthChckUpSlfFam.Enabled = true;
            }
            else
            {
                // Blank or any unrecognised combo text locks every field in both sets and resets
                // them to "0".
                txtHlthInsPremSlfFamSrCtzn.Enabled = false;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
                txtMedicalExpSlfFamSrCtzn.Enabled = false;
                txtHealthInsPremSlfFam.Enabled = false;
                txtPrevHlthChckUpSlfFam.Enabled = false;
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
            }
        }
        #endregion

    }
}
