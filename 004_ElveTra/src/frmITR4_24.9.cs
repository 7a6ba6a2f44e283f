/*
 * Part of the ITR-4 entry form: it wires the form's events, picks where the return's data comes
 * from when the return type changes, keeps the Chapter VI-A health deduction totals within their
 * caps, and runs the toolbar and grid actions. The return-type handler builds saved-file paths
 * from the shared TPITRMod1 state (DBPath, intAssesseeNo, strAY). It then either imports a saved
 * JSON file, fills from computation after ClearForm, or only updates lblFillFrom. The
 * blnLoadFormITR flag suppresses that choice while it is true. Validation messages go into
 * sprValidation_Sheet1, and clicking one jumps to the tab and control stored in that row's cell
 * tags. Deleting grid rows re-runs the matching Change handler so totals follow the remaining
 * rows.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json.Linq;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using System;
using System.Data;
using System.Data.OleDb;
using System.Diagnostics.CodeAnalysis;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Reflection.Emit;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4_24 : Form
    {
        /// <summary>
        /// Puts strText in column 0 of row IntRowNum of the validation sheet. The sheet grows by
        /// one row only once it already holds 50 or more rows: at 50 rows it becomes 51 before the
        /// write. Below 50 the row index is written as the caller gives it.
        /// </summary>
        private void WriteErrorFile(int IntRowNum, string strText)
        {
            if (sprValidation_Sheet1.RowCount >= 50)
            {
                sprValidation_Sheet1.RowCount += 1;
            }

            sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
        }

        #region Main
        #region Constructor
        /// <summary>
        /// Handlers are attached and the three DataTables are created empty before
        /// InitializeComponent runs. intM starts at 0.
        /// </summary>
        public frmITR4_24()
        {
            this.FormClosing += frmITR4_FormClosing;
            this.KeyDown += frmITR4S_KeyDown;
            this.Load += frmITR4S_Load;
            dtAssesseeInfo = new DataTable();
            dtTaxDetails = new DataTable();
            intM = 0;
            dtBusCode = new DataTable();
            this.InitializeComponent();
        }
        #endregion
        #region Global Declarations
        #endregion

        #region Events & Triggers
        #region "44AE Vehicles"
        /// <summary>
        /// When the cursor moves forward past the last cell, one row is added so entry can go on. A
        /// backward advance leaves the row count unchanged.
        /// </summary>
        private void spr44AE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext is true)
            {
                spr44AE_Sheet1.RowCount += 1;
            }
        }
        #endregion

        /// <summary>
        /// The attribute stops the JIT from inlining or optimizing this handler.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization | MethodImplOptions.NoInlining)]
        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Four candidate save files share one base path, DBPath\ITR\ITR-4S <assessee no> <AY>.
            // The suffixes are none, R (revised), I (rectification) and D (defective). For
            // assessee 7 the revised file is "...\ITR\ITR-4S 7 <AY>R".
            streReturnFile = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            streReturnFileDefective = TPITRMod1.DBPath + @"\ITR\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            // The acknowledgement number and date are refreshed from strAckNo and strAckDate on
            // every call, including while the form is loading.
            txtAcknowNo.Text = strAckNo;
            txtRetDate.Text = strAckDate;

            // While blnLoadFormITR is true, only the paths and acknowledgement fields are
            // refreshed. No file is imported and no prompt is shown.
            if (blnLoadFormITR == false)
            {
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    // FileSystem.Dir returns an empty string when nothing matches, so a non-empty
                    // result means the revised save file exists.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
                    {
                        ImportJSon(streReturnFileRevised);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR."+ "Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT")==MsgBoxResult.Yes)
                    {
                        // The form is cleared first so values from the earlier return do not mix
                        // with the data filled from computation.
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }

                    // The return code is set whichever branch ran above. The return then keeps the
                    // original-file check below from also running.
                    cboReturnCode.Text = "17-Revised Return-139(5)";
                    return;
                }
                if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    // This notice appears every time Rectification is chosen, before any file
                    // check. Unlike Revised and Defective, this branch never changes
                    // cboReturnCode.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtLastName.Focus();
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
                    {
                        // Data imported from the saved intimation file is marked in blue, while
                        // the Revised, Defective and default branches use red.
                        ImportJSon(streReturnFileIntimation);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Blue;
                        return;
                    }
                    // The user confirms before the form is cleared. Answering No leaves the
                    // current data and only labels it as original data.
                    if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT")==MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                        return;
                    }

                    lblFillFrom.Text = "Fill from Original Data";
                    lblFillFrom.ForeColor = Color.Blue;
                    return;
                }
                if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    // Same flow as Revised, but it uses the "D" file and sets the 139(9) return
                    // code afterwards.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
                    {
                        ImportJSon(streReturnFileDefective);
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR."+ "Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT")==MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }

                    cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
                    return;
                }
                else if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
                {
                    // Any other return type, including a blank one, loads the base save file
                    // without a suffix if it exists.
                    ImportJSon(streReturnFile);
                    lblFillFrom.Text = "Fill from Saved Data";
                    lblFillFrom.ForeColor = Color.Red;
                    return;
                }

                // With no saved file, the label only tells the user to fill from computation.
                // Nothing is filled automatically here.
                lblFillFrom.Text = "Fill from Computation";
                lblFillFrom.ForeColor = Color.Blue;
            }
        }

        #region "Chapter VI-A Deductions"
        /// <summary>
        /// When a deduction code is picked in column 0, a matching note is set on the amount cell
        /// in column 1. 80DD, 80DDB and 80U also have their combo cell text set by the helper.
        /// </summary>
        private void sprDeduction_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var strDedType = sprDeduction_Sheet1.Cells[e.Row, 0].Text;
            FarPoint.Win.Spread.SheetView sheet;
            switch (strDedType ?? "")
            {
                case "80CCG":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
                        break;
                    }

                case "80DD":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
                        sheet = sprDeduction_Sheet1;
                        // The sheet goes through a local variable passed by ref and is then
                        // written back, so any sheet the helper leaves in the variable replaces
                        // the field.
                        TPITRMod1.Set80ComboCellTypeText("80DD", (short)e.Row, ref sheet);
                        sprDeduction_Sheet1 = sheet;
                        break;
                    }

                case "80DDB":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 60000";
                        sheet = sprDeduction_Sheet1;
                        TPITRMod1.Set80ComboCellTypeText("80DDB", (short)e.Row, ref sheet);
                        sprDeduction_Sheet1 = sheet;
                        break;
                    }

                case "80CCDEmployeeOrSE":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
                        break;
                    }

                case "80CCDEmployer":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employers Contribution";
                        break;
                    }

                case "80U":
                    {
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
                        sheet = sprDeduction_Sheet1;
                        TPITRMod1.Set80ComboCellTypeText("80U", (short)e.Row, ref sheet);
                        sprDeduction_Sheet1 = sheet;
                        break;
                    }

                default:
                    {
                        // An unlisted code clears the note so the previous code's hint does not
                        // stay on the cell.
                        sprDeduction_Sheet1.Cells[e.Row, 1].Note = "";
                        break;
                    }
            }
        }

        /// <summary>
        /// Preventive check-up is clamped to 5000 first, then added to the premium and capped at
        /// 25000. Example: premium 22000 and check-up 6000 give check-up 5000, sum 27000, shown as
        /// 25000.
        /// </summary>
        private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001d)
            {
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
            }

            txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
            if (Conversion.Val(txtSelfAndFamily.Text) >= 25001d)
            {
                txtSelfAndFamily.Text = Conversions.ToString(25000);
            }
        }

        /// <summary>
        /// The senior-citizen total adds premium, check-up (clamped to 5000) and medical
        /// expenditure, capped at 50000. Example: 30000 + 5000 + 20000 = 55000, shown as 50000.
        /// </summary>
        private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001d)
            {
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
            }

            txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
            if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001d)
            {
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
            }
        }

        /// <summary>
        /// Same rule as the self-and-family total. Example: parents' premium 24000 plus check-up
        /// 3000 is 27000, capped to 25000.
        /// </summary>
        private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001d)
            {
                txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
            }

            txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
            if (Conversion.Val(txtParents.Text) >= 25001d)
            {
                txtParents.Text = Conversions.ToString(25000);
            }
        }

        /// <summary>
        /// The parents' senior-citizen total uses three inputs like the self senior total and the
        /// same 50000 cap.
        /// </summary>
        private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001d)
            {
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
            }

            txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
            if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001d)
            {
                txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
            }
        }

        /// <summary>
        /// "Yes" enables only the senior-citizen inputs, "No" enables only the regular ones, and
        /// any other text disables all five. Each disabled box is set to 0 so it adds nothing to
        /// the capped totals.
        /// </summary>
        private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = true;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
                txtMedicalExpSlfFamSrCtzn.Enabled = true;
                txtHealthInsPremSlfFam.Enabled = false;
                txtPrevHlthChckUpSlfFam.Enabled = false;
                txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
            }
            else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", false) == 0)
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = false;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
                txtMedicalExpSlfFamSrCtzn.Enabled = false;
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtHealthInsPremSlfFam.Enabled = true;
                txtPrevHlthChckUpSlfFam.Enabled = true;
            }
            else
            {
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


        /// <summary>
        /// Only "Yes" and "No" are handled here. Any other text leaves the parents' boxes enabled
        /// or disabled as they were.
        /// </summary>
        private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
            {
                txtHlthInsPremParentsSrCtzn.Enabled = true;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
                txtMedicalExpParentsSrCtzn.Enabled = true;
                txtHlthInsPremParents.Enabled = false;
                txtPrevHlthChckUpParents.Enabled = false;
                txtHlthInsPremParents.Text = Conversions.ToString(0);
                txtPrevHlthChckUpParents.Text = Conversions.ToString(0);
            }
            else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
            {
                txtHlthInsPremParentsSrCtzn.Enabled = false;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = false;
                txtMedicalExpParentsSrCtzn.Enabled = false;
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(0);
                txtHlthInsPremParents.Enabled = true;
                txtPrevHlthChckUpParents.Enabled = true;
            }
        }

        /// <summary>
        /// Sums the four capped category totals into the eligible deduction. The result is replaced
        /// by 100000 when it exceeds 100001, so 120000 is shown as 100000.
        /// </summary>
        private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
        {
            txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
            if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100001d)
            {
                txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
            }
        }
        #endregion

        #region Toolbar Buttons
        /// <summary>
        /// A preview needs a PAN. Without one the user is told and no document is produced. The
        /// wait cursor stays on for the whole WordITRV_Preview call.
        /// </summary>
        private void PicPrint_Click(object sender, EventArgs e)
        {
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
                return;
            }

            this.Cursor = Cursors.WaitCursor;
            WordITRV_Preview();
            this.Cursor = Cursors.Default;
        }

        private void PicValidateData_Click(object sender, EventArgs e)
        {
            // The tab at index 9 is selected before validation runs, so the listed messages are in
            // view.
            TabControl1.SelectTab(9);

            CheckJsonFileForValidation(0);
        }

        /// <summary>
        /// Each MouseEnter handler sets its icon's tooltip, which names the function key for the
        /// same action.
        /// </summary>
        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateJson_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateJson, "Generate Json [F6]");
        }

        private void PicImportJson_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");
        }

        private void PicPreview_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(object sender, EventArgs e)
        {
            // The save tooltip shows the folder DBPath\ITR, where the saved return files named
            // above are kept.
            ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + @"\ITR) [F3]");
        }

        private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }
        #endregion 
        #endregion 

        private void txt87A_TextChanged(object sender, EventArgs e)
        {
            // Tax after rebate is the tax on taxable income minus the 87A rebate. Example: 15000 -
            // 12500 = 2500.
            txtTaxPayableAfterRebate.Text = Conversions.ToString(Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text));
        }

        /// <summary>
        /// A row reacts only when its column 1 tag is non-empty. Column 0's tag selects the tab
        /// through a late-bound SelectTab call. Column 1's tag is a control name that Controls.Find
        /// searches for through all nested controls before giving it focus.
        /// </summary>
        private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
            if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
            {
                var tabCell = sprValidation_Sheet1.Cells[e.Row, 0];
                NewLateBinding.LateCall(TabControl1, null, "SelectTab", new object[] { tabCell.Tag }, null, null, null, true);
                var ctrl = new Control();
                ctrl = Controls
                    .Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true)
                    .FirstOrDefault();
                ctrl.Focus();
            }
        }
        #region "Deduction Schedule BA"
        /// <summary>
        /// Like the 44AE grid, Schedule BA gains a row when the user advances past the last cell.
        /// </summary>
        private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSchBA_Sheet1.RowCount += 1;
            }
        }
        #endregion

        #region "44AE Business Income Presumptive Basis"
        /// <summary>
        /// The vehicle income total is rebuilt from zero on each change by adding column 4 of the
        /// first NonEmptyRowCount rows. With no rows the loop bound is -1 and the total stays 0.
        /// Rows of 30000 and 45000 give 75000.
        /// </summary>
        private void spr44AE_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtPIncFrmHVehicles.Text = Conversions.ToString(0);
            var loopTo = (short)(spr44AE_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                txtPIncFrmHVehicles.Text = Conversions.ToString(Conversion.Val(txtPIncFrmHVehicles.Text) + Conversion.Val(spr44AE_Sheet1.Cells[i, 4].Value));
            }
        }

        private void picValidateJson_Click(object sender, EventArgs e)
        {
            // Runs the separate JSON validator with the arguments "4" and an empty string.
            JsonValidationSW JsonValidation = new JsonValidationSW();
            JsonValidation.ITRSelection("4","");
        }

        private void txtPAN_LostFocus(object sender, EventArgs e)
        {
            // The PAN is upper-cased when the box loses focus, so the PAN check and the preview
            // see upper-case text.
            txtPAN.Text = Strings.UCase(txtPAN.Text);
        }
        #endregion

        #region "Context Menu Items"
        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            // Inserts rows into whichever spread TPITRMod1.activeSpread currently holds, so one
            // context menu serves every grid.
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }
        #endregion

        #region "Other Sources"
        private void sprOS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // A row whose column 0 value is "NOT89A" has its combo cell text set by the helper
            // using the "89A" key. The local sheet is passed by ref and written back, as in the
            // deduction grid.
            if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[e.Row, 0].Value, "NOT89A", false))
            {
                var sheet = sprOS_Sheet1;
                TPITRMod1.Set80ComboCellTypeText("89A", (short)e.Row, ref sheet);
                sprOS_Sheet1 = sheet;
            }
        }

        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            // After rows are removed from the active spread, the matching Change handler is called
            // with null arguments so its totals are rebuilt from the remaining rows. Spreads not
            // listed get no recalculation here.
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
            var spreadName = TPITRMod1.activeSpread.Name;
            switch (spreadName ?? "")
            {
                case "spr80GA":
                    {
                        spr80GA_Change(null, null);
                        break;
                    }

                case "spr80GB":
                    {
                        spr80GB_Change(null, null);
                        break;
                    }

                case "spr80GC":
                    {
                        spr80GC_Change(null, null);
                        break;
                    }

                case "spr80GD":
                    {
                        spr80GD_Change(null, null);
                        break;
                    }

                case "sprTDSOnSalary":
                    {
                        sprTDSOnSalary_Change(null, null);
                        break;
                    }

                case "sprTaxPayment":
                    {
                        sprTaxPayment_Change(null, null);
                        break;
                    }

                case "sprTDSOnOthThanSal":
                    {
                        sprTDSOnOthThanSal_Change(null, null);
                        break;
                    }

                case "sprTCS":
                    {
                        sprTCS_Change(null, null);
                        break;
                    }

                case "sprExemptIncome":
                    {
                        sprExemptIncome_Change(null, null);
                        break;
                    }

                case "sprGST":
                    {
                        sprGST_Change(null, null);
                        break;
                    }
            }
        }
        #endregion
        #endregion
    }
}
