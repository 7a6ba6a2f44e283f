/*
 * Fills a Word acknowledgement template from the form's fields, loads investment rows from the
 * database into a grid, and keeps totals on the form in step as the user edits grids and text
 * boxes. Most handlers read text through Conversion.Val, so blank text counts as zero, and they
 * write sums back as text. Several controls are exposed through properties whose setters detach a
 * handler from the old control and attach it to the new one, so assigning the control is what
 * turns its recalculation on. The updated-return boxes form a chain: the aggregate-liability
 * handler sets the additional liability, then net payable, then tax due, each reading the box
 * before it.
 */
using Application = System.Windows.Forms.Application;
using BriteRex.API21;
using BriteRex;
using ElvaTec;
using ElveTra.My;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using FarPoint.Win;
using ITRJson = BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon;
using ITRSave = BriteRex.API21.ITR3_24MainJson.ITRJSon;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.Diagnostics;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Net;
using System.Runtime.CompilerServices;
using System.Web;
using System.Windows.Forms;
using System;

// Members that the files of frmITR3_26 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR3_26
    {


        /// <summary>
        /// Builds the updated-return acknowledgement: opens the template under StartupPath\Report,
        /// writes form values at named bookmarks, saves under StartupPath\ITRWord, and then either
        /// converts the saved file to PDF or opens it. The saved name is PAN + first four
        /// characters of strAY + "_ITR3U_Ack.docx"; for PAN ABCDE1234F and an strAY starting with
        /// 2025 that gives ABCDE1234F2025_ITR3U_Ack.docx.
        /// </summary>
        private void AcknowledgementPreview()
        {
            // A blank PAN stops here, before the wait cursor is set, because the PAN is needed
            // both for the PAN boxes and for the output file name.
            if (string.Compare(txtPAN.Text, "") == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
                return;
            }
            Cursor = Cursors.WaitCursor;
            string strPath = Application.StartupPath + "\\Report" + "\\Acknowledgement20U";
            // The template path carries no extension, so FormatType.Docx tells DocIO how to read
            // the file.
            var document = new WordDocument(Application.StartupPath + "\\Report" + "\\Acknowledgement20U", FormatType.Docx);
            // Get the Bookmarks from the template and replace with user input data
            BookmarksNavigator BN = new BookmarksNavigator(document);
            // This bold 11-point Times New Roman format is applied only to the inserts that call
            // ApplyCharacterFormat; every other insert keeps the template's formatting at its
            // bookmark.
            WCharacterFormat characterformat = new WCharacterFormat(document);
            WCharacterFormat chrFormat = new WCharacterFormat(document);
            characterformat.Bold = true;
            characterformat.FontSize = 11f;
            characterformat.FontName = "Times New Roman";
            BN.MoveToBookmark("AY");
            BN.InsertText(Strings.Trim(TPITRMod1.strAY));
            BN.MoveToBookmark("ReceivedWithanks");
            // The three name parts are joined with single spaces and Trim removes only the outer
            // spaces, so a blank middle name still leaves two spaces between first and last name.
            BN.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text));
            BN.MoveToBookmark("FirstName");
            // InsertText returns the inserted range, so ApplyCharacterFormat changes only this
            // text and not the text around the bookmark.
            BN.InsertText(txtFirstName.Text).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("MiddleName");
            BN.InsertText(txtMiddleName.Text).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("LastName");
            BN.InsertText(txtLastName.Text).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("FormNumber");
            BN.InsertText("ITR-3U");
            BN.MoveToBookmark("Status");
            BN.InsertText(cboStatus.Text);
            BN.MoveToBookmark("filed_us");
            BN.InsertText(cboReturnCode.Text);
            BN.MoveToBookmark("eAckNo");
            BN.InsertText(txtITRUAck.Text);
            BN.MoveToBookmark("PAN1");
            // The PAN is written one character per bookmark, PAN1 to PAN10; Strings.Mid returns an
            // empty string past the end of the text, so a short PAN leaves the later boxes blank
            // instead of failing.
            BN.InsertText(Strings.Mid(txtPAN.Text, 1, 1));
            BN.MoveToBookmark("PAN2");
            BN.InsertText(Strings.Mid(txtPAN.Text, 2, 1));
            BN.MoveToBookmark("PAN3");
            BN.InsertText(Strings.Mid(txtPAN.Text, 3, 1));
            BN.MoveToBookmark("PAN4");
            BN.InsertText(Strings.Mid(txtPAN.Text, 4, 1));
            BN.MoveToBookmark("PAN5");
            BN.InsertText(Strings.Mid(txtPAN.Text, 5, 1));
            BN.MoveToBookmark("PAN6");
            BN.InsertText(Strings.Mid(txtPAN.Text, 6, 1));
            BN.MoveToBookmark("PAN7");
            BN.InsertText(Strings.Mid(txtPAN.Text, 7, 1));
            BN.MoveToBookmark("PAN8");
            BN.InsertText(Strings.Mid(txtPAN.Text, 8, 1));
            BN.MoveToBookmark("PAN9");
            BN.InsertText(Strings.Mid(txtPAN.Text, 9, 1));
            BN.MoveToBookmark("PAN10");
            BN.InsertText(Strings.Mid(txtPAN.Text, 10, 1));
            BN.MoveToBookmark("FlatDoorBuilding");
            BN.InsertText(txtAddress1.Text);
            BN.MoveToBookmark("NameOfPremises");
            BN.InsertText(txtAddress2.Text);
            BN.MoveToBookmark("RoadStreet");
            BN.InsertText(txtAddress3.Text);
            BN.MoveToBookmark("AreaLocality");
            BN.InsertText(txtAddress4.Text);
            BN.MoveToBookmark("TownCity");
            BN.InsertText(txtCity.Text);
            BN.MoveToBookmark("State");
            BN.InsertText(cboState.Text);
            BN.MoveToBookmark("Country");
            BN.InsertText(cboCountry.Text);
            BN.MoveToBookmark("PIN1");
            // The PIN is split the same way into six single-character bookmarks.
            BN.InsertText(Strings.Mid(txtPIN.Text, 1, 1));
            BN.MoveToBookmark("PIN2");
            BN.InsertText(Strings.Mid(txtPIN.Text, 2, 1));
            BN.MoveToBookmark("PIN3");
            BN.InsertText(Strings.Mid(txtPIN.Text, 3, 1));
            BN.MoveToBookmark("PIN4");
            BN.InsertText(Strings.Mid(txtPIN.Text, 4, 1));
            BN.MoveToBookmark("PIN5");
            BN.InsertText(Strings.Mid(txtPIN.Text, 5, 1));
            BN.MoveToBookmark("PIN6");
            BN.InsertText(Strings.Mid(txtPIN.Text, 6, 1));

            // Every IPv4 address of the local host overwrites ip in turn, so the last one in the
            // list is used; with no IPv4 address the bookmark gets an empty string.
            string ip = string.Empty;
            foreach (IPAddress ip2 in Dns.GetHostEntry(Dns.GetHostName()).AddressList)
            {
                if (ip2.AddressFamily == AddressFamily.InterNetwork)
                {
                    ip = ip2.ToString();
                }
            }

            BN.MoveToBookmark("AckDate");
            BN.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("IPAddress");
            BN.InsertText(ip).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("AckPan");
            BN.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("VerifiedPerson");
            BN.InsertText(txtFullName.Text).ApplyCharacterFormat(characterformat);

            BN.MoveToBookmark("Ack1b");
            // The Ack1 bookmarks take the updated-return figures; the three passed through Val and
            // back to text turn a blank box into "0", while the others are inserted exactly as
            // typed.
            BN.InsertText(txtITRUTotIncPartBTI.Text);
            BN.MoveToBookmark("Ack1b1");
            BN.InsertText(txtITRUtotInconLastValidRet.Text);
            BN.MoveToBookmark("Ack1e");
            BN.InsertText(Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text)));
            BN.MoveToBookmark("Ack1f");
            BN.InsertText(txtITRUAddiTaxLia.Text);
            BN.MoveToBookmark("Ack1g");
            BN.InsertText(Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text)));
            BN.MoveToBookmark("Ack1h");
            BN.InsertText(Conversions.ToString(Conversion.Val(txtITRUTax140B.Text)));
            BN.MoveToBookmark("Ack1i");
            BN.InsertText(txtITRUTaxDue.Text);

            // The document is saved before either branch below, because both the PDF conversion
            // and Process.Start read the file from disk.
            document.Save(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR3U_Ack.docx");

            if (chkPDF.Checked)
            {
                // ConvertPDF is given the same path without the .docx extension.
                TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR3U_Ack");
            }
            else
            {
                Process.Start(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR3U_Ack.docx");
            }
            // The cursor is reset only when every step above succeeds, since nothing in this
            // method catches an exception.
            Cursor = Cursors.Default;
        }

        /// <summary>
        /// Reloads the 80C details grid from the Investment80CCE table for the current assessee and
        /// year, skipping rows whose description contains "80CCD(1)" or "80CCC", and then reruns
        /// the grid's change handler so its totals match the rows just loaded. Any exception is
        /// logged and reported, and the grid keeps whatever rows were written before the failure.
        /// </summary>
        private void Fill80CCEDetails()
        {
            ProjectData.ClearProjectError();
            // Inside checked, an overflowing addition such as num += 1 throws, and the catch below
            // logs and reports it.
            checked
            {
                try
                {
                    DataTable dataTable = new DataTable();
                    string text = "";
                    // The final true asks ClearRange to clear data only, so cell types and
                    // formatting on the sheet stay in place for the rows refilled below.
                    this.spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.RowCount, spr80CDetails_Sheet1.ColumnCount, true);
                    TPITRMod1.strsql = "select * from Investment80CCE where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + SqlEscape(TPITRMod1.strAY.ToString()) + "'";
                    dataTable = Connect.GetTable(TPITRMod1.strsql);
                    // num counts grid rows written and i counts table rows read; they differ
                    // because skipped rows take no grid row. For descriptions "LIC", "80CCC
                    // pension", "PPF", grid rows 0 and 1 get LIC and PPF.
                    short num = 0;
                    int num2 = dataTable.Rows.Count - 1;
                    int i = 0;
                    while (i <= num2)
                    {
                        text = dataTable.Rows[i]["InvestmentDesc"].ToString();
                        // Contains is case-sensitive, so "80ccc" in lower case is not skipped; the
                        // match also hits "80CCD(1)" anywhere in the text but not "80CCD(1B)".
                        if (!(text.Contains("80CCD(1)") | text.Contains("80CCC")))
                        {
                            // Writing into the last row first adds one more, so a blank row always
                            // stays at the bottom; with RowCount 5, writing row 4 raises RowCount
                            // to 6.
                            if ((int)num >= this.spr80CDetails_Sheet1.RowCount - 1)
                            {
                                spr80CDetails_Sheet1.RowCount = spr80CDetails_Sheet1.RowCount + 1;
                            }
                            // Column 0 gets the amount and column 1 the other information, both
                            // taken as text from the table row.
                            this.spr80CDetails_Sheet1.Cells[(int)num, 0].Value = dataTable.Rows[i]["InvestmentAmt"].ToString();
                            this.spr80CDetails_Sheet1.Cells[(int)num, 1].Text = dataTable.Rows[i]["InvestmentOthInfo"].ToString();
                            num += 1;
                        }
                        i++;
                    }

                    // The handler is called with null sender and arguments, so it must not read
                    // either of them.
                    this.spr80CDetails_Change(null, null);
                }
                catch (Exception ex)
                {
                    // The VB error state is set so LogError can record the exception under the
                    // given location, then it is reported and cleared.
                    ProjectData.SetProjectError(ex);
                    string Module = "frmITR-1_25 - Fill80CCEDetails()";
                    ClsError.LogError(ref Module);
                    ClsError.ReportErrors();
                    ProjectData.ClearProjectError();
                }
            }
        }

		/// <summary>
		/// Maps six internal codes to display labels and returns any other input unchanged. The
		/// comparison is binary and case-sensitive, so "PL_BadD" becomes "Bad debts-PL Account"
		/// while "pl_badd" or "XYZ" comes back exactly as passed.
		/// </summary>
		public string GetHeaderText(string Header)
		{
			string text = Header;
			if (Operators.CompareString(text, "PL_AOI", false) != 0)
			{
				if (Operators.CompareString(text, "PL_OthEx", false) != 0)
				{
					if (Operators.CompareString(text, "PL_BadD", false) != 0)
					{
						if (Operators.CompareString(text, "PL_OthBadD", false) != 0)
						{
							if (Operators.CompareString(text, "PL_TR_OOR", false) != 0)
							{
								if (Operators.CompareString(text, "PL_TR_ODE", false) == 0)
								{
									Header = "Other direct expenses-Trading";
								}
							}
							else
							{
								Header = "Other operating revenues-Trading";
							}
						}
						else
						{
							Header = "PLBaddbts";
						}
					}
					else
					{
						Header = "Bad debts-PL Account";
					}
				}
				else
				{
					Header = "Other Expences-PL Account";
				}
			}
			else
			{
				Header = "Any other income-PL Account";
			}
			return Header;
		}
        /// <summary>
        /// Runs the Word preview and resets the cursor afterwards; an exception is logged and
        /// reported, and in that case the cursor is not reset here.
        /// </summary>
        private void PicPreview_Click(object sender, global::System.EventArgs e)
        {
            global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            try
            {
                this.WordPopulation();
                this.Cursor = global::System.Windows.Forms.Cursors.Default;
            }
            catch (global::System.Exception ex)
            {
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                string location = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref location);
                ClsError.ReportErrors();
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }

		/// <summary>
		/// Saves the form's data to the computation with SaveToDataBase("3"), then saves the
		/// P&amp;L and balance sheet details under the assessee number that funSave holds after
		/// that call. During an import this runs at once with no question and no success message;
		/// otherwise the user must answer Yes.
		/// </summary>
		private void btnSaveToComputation_Click(object sender, EventArgs e)
		{
			clsSaveData funSave;

			if (TPITRMod1.blnImportITR == true)
			{
				funSave = new clsSaveData();
				funSave.SaveToDataBase("3");
				// lnAssNo is read only after SaveToDataBase has run, so this order is needed for
				// the second save to get the number as it stands after the first.
				SavePL_BS_DetailsinFin(Conversions.ToLong(funSave.lnAssNo.ToString()));
				funSave = null;
				return;
			}

			if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
			{
				funSave = new clsSaveData();
				funSave.SaveToDataBase("3");
				SavePL_BS_DetailsinFin(Conversions.ToLong(funSave.lnAssNo.ToString()));
				funSave = null;
				Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly);
			}
		}

	/// <summary>
	/// Only the exact text "No" enables the three turnover combos; "Yes", a blank or any other text
	/// disables them, and values already chosen are kept.
	/// </summary>
	private void cboIncDclrdUs_SelectedIndexChanged(object sender, EventArgs e)
	{
		if (Operators.CompareString(cboIncDclrdUs.Text, "No", false) == 0)
		{
			cboTotalSalesExcOneCr.Enabled = true;
			cboAgrOFAllAmtsRcvd.Enabled = true;
			cboAgrOFAllPayMade.Enabled = true;
		}
		else
		{
			cboTotalSalesExcOneCr.Enabled = false;
			cboAgrOFAllAmtsRcvd.Enabled = false;
			cboAgrOFAllPayMade.Enabled = false;
		}
	}

	/// <summary>
	/// "Yes" enables the senior-citizen parent boxes and zeroes and disables the ordinary ones, and
	/// "No" does the reverse; any other text changes nothing, unlike the self-and-family flag
	/// below.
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
			// The boxes being disabled are set to "0" so amounts typed under the other category do
			// not stay in them and get counted.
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
		/// Same switch for self and family, with a third state: text that is neither "Yes" nor "No"
		/// disables all five boxes and sets each to "0".
		/// </summary>
		private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(this.cboSeniorCitizenFlag.Text, "Yes", false) == 0)
			{
				this.txtHlthInsPremSlfFamSrCtzn.Enabled = true;
				this.txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
				this.txtMedicalExpSlfFamSrCtzn.Enabled = true;
				this.txtHealthInsPremSlfFam.Enabled = false;
				this.txtPrevHlthChckUpSlfFam.Enabled = false;
				this.txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
				this.txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
				return;
			}
			if (Operators.CompareString(this.cboSeniorCitizenFlag.Text, "No", false) == 0)
			{
				this.txtHlthInsPremSlfFamSrCtzn.Enabled = false;
				this.txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
				this.txtMedicalExpSlfFamSrCtzn.Enabled = false;
				this.txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
				this.txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
				this.txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
				this.txtHealthInsPremSlfFam.Enabled = true;
				this.txtPrevHlthChckUpSlfFam.Enabled = true;
				return;
			}
			this.txtHlthInsPremSlfFamSrCtzn.Enabled = false;
			this.txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
			this.txtMedicalExpSlfFamSrCtzn.Enabled = false;
			this.txtHealthInsPremSlfFam.Enabled = false;
			this.txtPrevHlthChckUpSlfFam.Enabled = false;
			this.txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
			this.txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
			this.txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
			this.txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
			this.txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
		}

		/// <summary>
		/// "Yes" enables the three combos and three amount boxes; any other value disables them,
		/// clears the combos to "" and sets the amounts to "0", so switching back to "Yes" does not
		/// restore earlier entries.
		/// </summary>
		private void cboSevenProvo_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(this.cboSevenProvo.Text, "Yes", false) == 0)
			{
				this.cboDiposited1Crore.Enabled = true;
				this.cboTravelExpenses.Enabled = true;
				this.cboElectric.Enabled = true;
				this.txtDiposited1Crore.Enabled = true;
				this.txtTravelExpenses.Enabled = true;
				this.txtElectric.Enabled = true;
				return;
			}
			this.cboDiposited1Crore.Enabled = false;
			this.cboTravelExpenses.Enabled = false;
			this.cboElectric.Enabled = false;
			this.txtDiposited1Crore.Enabled = false;
			this.txtTravelExpenses.Enabled = false;
			this.txtElectric.Enabled = false;
			this.cboDiposited1Crore.Text = "";
			this.cboTravelExpenses.Text = "";
			this.cboElectric.Text = "";
			this.txtDiposited1Crore.Text = Conversions.ToString(0);
			this.txtTravelExpenses.Text = Conversions.ToString(0);
			this.txtElectric.Text = Conversions.ToString(0);
		}

		/// <summary>
		/// Recomputes the four 80GGA totals from columns 7 to 10 of the grid; each total starts at
		/// "0" and the running sum is stored as text and read back with Val on every row. Column 7
		/// values 1000 and 500 give "1500" in the cash box.
		/// </summary>
		private void spr80GGA_Change(object sender, ChangeEventArgs e)
		{
			txt80GGACash.Text = Conversions.ToString(0);
			txt80GGAOthMode.Text = Conversions.ToString(0);
			txt80GGADonation.Text = Conversions.ToString(0);
			txt80GGAEligibleDon.Text = Conversions.ToString(0);
			Int16 i = default(Int16);
			var loopTo = (Int16)(spr80GGA_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= loopTo; i++)
			{
				txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
				txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
				txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
				txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
			}
		}

		/// <summary>
		/// Adds a row when the user moves forward past the end of the sheet, so entry can go on
		/// without a separate add-row step.
		/// </summary>
		private void sprDirector_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView sheet = sprDirector_Sheet1;
				sheet.RowCount += 1;
			}
		}

		/// <summary>
		/// Same row growth for the ITR details grid.
		/// </summary>
		private void sprITRDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView sheet = sprITRDetails_Sheet1;
				sheet.RowCount += 1;
			}
		}

	/// <summary>
	/// Same row growth for the tenant grid.
	/// </summary>
	private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			sprTenantDetails_Sheet1.RowCount = checked(sprTenantDetails_Sheet1.RowCount + 1);
		}
	}
		/// <summary>
		/// Same row growth for the unlisted-shares grid.
		/// </summary>
		private void sprUnlisted_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView sheet = sprUnlisted_Sheet1;
				sheet.RowCount += 1;
			}
		}

		/// <summary>
		/// Records this grid in the shared activeSpread field, so code that reads that field works
		/// on the grid the user clicked last.
		/// </summary>
		private void sprUnlisted_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprUnlisted;
		}

		/// <summary>
		/// Caps the check-up amount at 5000 and then sets the self-and-family total to premium plus
		/// check-up, capped at 25000. Premium 23000 and check-up 6000 give check-up 5000, a sum of
		/// 28000 and a total of 25000. The caps test for 5001 and above, so 5000.5 is kept.
		/// </summary>
		private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtPrevHlthChckUpSlfFam.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
			}
			this.txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(this.txtHealthInsPremSlfFam.Text) + Conversion.Val(this.txtPrevHlthChckUpSlfFam.Text));
			if (Conversion.Val(this.txtSelfAndFamily.Text) >= 25001.0)
			{
				this.txtSelfAndFamily.Text = Conversions.ToString(25000);
			}
		}

		/// <summary>
		/// The senior-citizen parent total adds premium, check-up and medical expense and is capped
		/// at 50000; 30000 + 5000 + 20000 = 55000 is shown as 50000.
		/// </summary>
		private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
			}
			this.txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(this.txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(this.txtMedicalExpParentsSrCtzn.Text));
			if (Conversion.Val(this.txtParentsSeniorCitizen.Text) >= 50001.0)
			{
				this.txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
			}
		}

		/// <summary>
		/// The parent total adds premium and check-up and is capped at 25000, with check-up first
		/// capped at 5000.
		/// </summary>
		private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtPrevHlthChckUpParents.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
			}
			this.txtParents.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremParents.Text) + Conversion.Val(this.txtPrevHlthChckUpParents.Text));
			if (Conversion.Val(this.txtParents.Text) >= 25001.0)
			{
				this.txtParents.Text = Conversions.ToString(25000);
			}
		}

		/// <summary>
		/// The senior-citizen self-and-family total adds three parts and is capped at 50000, with
		/// check-up first capped at 5000.
		/// </summary>
		private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
			}
			this.txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(this.txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(this.txtMedicalExpSlfFamSrCtzn.Text));
			if (Conversion.Val(this.txtSelfAndFamilySeniorCitizen.Text) >= 50001.0)
			{
				this.txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
			}
		}

	/// <summary>
	/// Adds the four category totals, caps the result at 100000, then caps it again at gross total
	/// income. 25000 + 50000 + 25000 + 50000 = 150000 becomes 100000, and with a gross total income
	/// of 80000 it becomes 80000; a blank income box reads as 0, so the eligible amount becomes 0.
	/// </summary>
	private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
	{
		txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
		if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100000.0)
		{
			txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
		}
		if (Conversion.Val(txtEligibleAmountOfDedn.Text) > Conversion.Val(txtGrossTotalIncome.Text))
		{
			txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text));
		}
	}

        /// <summary>
        /// The setter removes TextChanged from the box held so far and adds it to the new one, so
        /// only the assigned box drives the handler, and assigning null just detaches it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAck
        {
            get
            {
                return withEventsField_txtITRUAck;
            }

            set
            {
                if (withEventsField_txtITRUAck != null)
                {
                    withEventsField_txtITRUAck.TextChanged -= txtITRUAck_TextChanged;
                }

                withEventsField_txtITRUAck = value;
                if (withEventsField_txtITRUAck != null)
                {
                    withEventsField_txtITRUAck.TextChanged += txtITRUAck_TextChanged;
                }
            }
        }
        /// <summary>
        /// Wires the additional-liability box to the handler that recomputes net payable.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAddiTaxLia
        {
            get
            {
                return withEventsField_txtITRUAddiTaxLia;
            }

            set
            {
                if (withEventsField_txtITRUAddiTaxLia != null)
                {
                    withEventsField_txtITRUAddiTaxLia.TextChanged -= txtITRUAddiTaxLia_TextChanged;
                }

                withEventsField_txtITRUAddiTaxLia = value;
                if (withEventsField_txtITRUAddiTaxLia != null)
                {
                    withEventsField_txtITRUAddiTaxLia.TextChanged += txtITRUAddiTaxLia_TextChanged;
                }
            }
        }
        /// <summary>
        /// Wires the aggregate-liability box to the handler that starts the liability chain.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get
            {
                return withEventsField_txtITRUAggTaxLiaRefundNotIssue;
            }

            set
            {
                if (withEventsField_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    withEventsField_txtITRUAggTaxLiaRefundNotIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                withEventsField_txtITRUAggTaxLiaRefundNotIssue = value;
                if (withEventsField_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    withEventsField_txtITRUAggTaxLiaRefundNotIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }


        /// <summary>
        /// A plain property with no handler, so writing net payable recalculates nothing by itself;
        /// this is why the chain calls the 140B handler directly.
        /// </summary>
        internal virtual TextBox txtITRUNetAmtPayable { get; set; }
        /// <summary>
        /// Wires the 140B box so that a change to the tax paid recomputes tax due.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUTax140B
        {
            get
            {
                return withEventsField_txtITRUTax140B;
            }

            set
            {
                if (withEventsField_txtITRUTax140B != null)
                {
                    withEventsField_txtITRUTax140B.TextChanged -= txtITRUTax140B_TextChanged;
                }

                withEventsField_txtITRUTax140B = value;
                if (withEventsField_txtITRUTax140B != null)
                {
                    withEventsField_txtITRUTax140B.TextChanged += txtITRUTax140B_TextChanged;
                }
            }
        }

        internal virtual TextBox txtITRUTaxDue { get; set; }
        /// <summary>
        /// Setting the box takes the instance lock because of MethodImplOptions.Synchronized; no
        /// event is attached to it.
        /// </summary>
        internal virtual TextBox txtITRUTotIncPartBTI
        {
            get
            {
                return _txtITRUTotIncPartBTI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUTotIncPartBTI = value;
            }
        }

        internal virtual TextBox txtITRUtotInconLastValidRet { get; set; }

        private TextBox _txtITRUTotIncPartBTI;


        /// <summary>
        /// Additional liability is a share of A = not-issued liability + issued liability - 234F:
        /// 25% for selection 0, 50% for 1, 60% for 2, and 70% for any other index, including -1
        /// when nothing is selected. A = 100000 + 0 - 5000 = 95000 with selection 1 gives 47500; A
        /// of 0 or less gives 0.
        /// </summary>
        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            // Both outputs are set to "0" first, so a failed or partial run never leaves figures
            // from the previous inputs.
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            double A = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            if (A > 0d)
            {
                if (cboITRUTaxReturn.SelectedIndex == 0)
                {
                    // Math.Round on a double rounds halves to the even value, so 1001 × 0.5 =
                    // 500.5 becomes 500.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(A * 0.25d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 1)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(A * 0.5d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(A * 0.6d));
                }
                else
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(A * 0.7d));
                }
            }
            else
            {
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }

            // These direct calls make sure net payable and tax due are recomputed even when the
            // additional-liability text does not change, because a box whose text stays the same
            // raises no TextChanged; net payable has no handler at all.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        /// <summary>
        /// Copies the acknowledgement number and date into the receipt fields; the date box is
        /// wired to this handler too, so editing either one copies both.
        /// </summary>
        private void txtITRUAck_TextChanged(object sender, EventArgs e)
        {
            txtReceiptNo.Text = txtITRUAck.Text;
            mskRetDate.Text = mskITRUDate.Text;
        }

        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            // Net payable adds both liabilities and the additional liability, without subtracting
            // 234F; 100000 + 0 + 47500 gives 147500.
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            // Tax due is net payable less tax paid, floored at zero: 147500 - 150000 gives -2500,
            // shown as "0".
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
            if (Conversion.Val(txtITRUTaxDue.Text) < 0d)
                txtITRUTaxDue.Text = Conversions.ToString(0);
        }

        /// <summary>
        /// Backing fields for the wired properties; assign through the properties, because writing
        /// a field directly attaches no handler.
        /// </summary>
        private System.Windows.Forms.TextBox withEventsField_txtITRUAck;

        private System.Windows.Forms.TextBox withEventsField_txtITRUAddiTaxLia;

        private System.Windows.Forms.TextBox withEventsField_txtITRUAggTaxLiaRefundNotIssue;

        private System.Windows.Forms.TextBox withEventsField_txtITRUTax140B;


        /// <summary>
        /// The same wiring for SelectedIndexChanged on the tax-return combo, with the setter also
        /// taking the instance lock; the local variable shares the property's name and holds the
        /// field's value.
        /// </summary>
        internal virtual ComboBox cboITRUTaxReturn
        {
            get
            {
                return _cboITRUTaxReturn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = cboITRUTaxReturn_SelectedIndexChanged;
                ComboBox cboITRUTaxReturn = _cboITRUTaxReturn;
                if (cboITRUTaxReturn != null)
                {
                    cboITRUTaxReturn.SelectedIndexChanged -= value2;
                }
                _cboITRUTaxReturn = value;
                cboITRUTaxReturn = _cboITRUTaxReturn;
                if (cboITRUTaxReturn != null)
                {
                    cboITRUTaxReturn.SelectedIndexChanged += value2;
                }
            }
        }
        /// <summary>
        /// The date box shares the acknowledgement handler, so a change to the date also copies the
        /// acknowledgement number.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskITRUDate
        {
            get
            {
                return withEventsField_mskITRUDate;
            }

            set
            {
                if (withEventsField_mskITRUDate != null)
                {
                    withEventsField_mskITRUDate.TextChanged -= txtITRUAck_TextChanged;
                }

                withEventsField_mskITRUDate = value;
                if (withEventsField_mskITRUDate != null)
                {
                    withEventsField_mskITRUDate.TextChanged += txtITRUAck_TextChanged;
                }
            }
        }
        /// <summary>
        /// The 234F box feeds the liability chain, since it is subtracted from A.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRU234F
        {
            get
            {
                return withEventsField_txtITRU234F;
            }

            set
            {
                if (withEventsField_txtITRU234F != null)
                {
                    withEventsField_txtITRU234F.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                withEventsField_txtITRU234F = value;
                if (withEventsField_txtITRU234F != null)
                {
                    withEventsField_txtITRU234F.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }
        /// <summary>
        /// The issued-liability box feeds the liability chain as well.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundIssue
        {
            get
            {
                return withEventsField_txtITRUAggTaxLiaRefundIssue;
            }

            set
            {
                if (withEventsField_txtITRUAggTaxLiaRefundIssue != null)
                {
                    withEventsField_txtITRUAggTaxLiaRefundIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                withEventsField_txtITRUAggTaxLiaRefundIssue = value;
                if (withEventsField_txtITRUAggTaxLiaRefundIssue != null)
                {
                    withEventsField_txtITRUAggTaxLiaRefundIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        private ComboBox _cboITRUTaxReturn;

        /// <summary>
        /// Any new selection reruns the chain, so the additional liability picks up the new
        /// percentage at once.
        /// </summary>
        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }

        private System.Windows.Forms.MaskedTextBox withEventsField_mskITRUDate;

        private System.Windows.Forms.TextBox withEventsField_txtITRU234F;

        private System.Windows.Forms.TextBox withEventsField_txtITRUAggTaxLiaRefundIssue;

		/// <summary>
		/// Clears the form before filling it from the computation, so values from an earlier fill
		/// cannot mix with the new ones; the regime controls are disabled and the label records the
		/// source. An exception is logged, and in that case the cursor and label are left
		/// unchanged.
		/// </summary>
		private void PicFillFrmComputation_Click(object sender, EventArgs e)
		{
			try
			{
				Cursor = Cursors.WaitCursor;
				ClearForm();
				cboNewTaxRegime.Enabled = false;
				PnlTaxRegime.Enabled = false;
				FillfromDataBase();
				Cursor = Cursors.Default;
				lblFillFrom.Text = "Filled From Computation";
				lblFillFrom.ForeColor = Color.Violet;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				string functionName = "frmITR4S - PicFillFrmComputation_Click";
				ClsError.LogError(ref functionName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
		/// <summary>
		/// Requires a PAN before building the preview; the cursor is reset only if WordITRV_Preview
		/// returns normally.
		/// </summary>
		private void PicPrint_Click(object sender, EventArgs e)
		{
			if (Operators.CompareString(txtPAN.Text, "", TextCompare: false) == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
				return;
			}
			Cursor = Cursors.WaitCursor;
			WordITRV_Preview();
			Cursor = Cursors.Default;
		}

		private void sprCGDeduction54EC_Change(object sender, ChangeEventArgs e)
		{
			// The total starts as "" and Val reads that as 0; with no non-empty rows the loop does
			// not run, so the box stays blank rather than "0".
			this.txtTotalDeduction54EC.Text = "";
			int lastRow = checked(this.sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1);
			int i = 0;
			while (i <= lastRow)
			{
				// Column 3 holds the amount that is summed for 54EC.
				this.txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(this.txtTotalDeduction54EC.Text) + Conversion.Val(this.sprCGDeduction54EC_Sheet1.Cells[i, 3].Value));
				checked
				{
					i++;
				}
			}
		}

        /// <summary>
        /// Sums column 4 of the 54GA grid in the same way.
        /// </summary>
        private void sprCGDeduction54GA_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";

            for (int intRow = 0; intRow <= sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1; intRow++)
            {
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[intRow, 4].Value));
            }
        }

        /// <summary>
        /// Sums column 4 of the 54G grid in the same way.
        /// </summary>
        private void sprCGDeduction54G_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54G.Text = "";

            for (int intRow = 0; intRow <= sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1; intRow++)
            {
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[intRow, 4].Value));
            }
        }

        /// <summary>
        /// Adds a deduction row when the user moves forward past the end of the sheet.
        /// </summary>
        private void sprDeduction_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprDeduction_Sheet1.RowCount = checked(sprDeduction_Sheet1.RowCount + 1);
            }
        }

        // sprDeduction Control Change Event
        private void sprDeduction_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction.Text = Conversions.ToString(0);
            txtTotalDeductionAllowable.Text = Conversions.ToString(0);
            txtDeductVIAI.Text = Conversions.ToString(0);
            txtDeductVIAII.Text = Conversions.ToString(0);
            for (int i = 0, loopTo = sprDeduction_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                // The section code is trimmed, and a null becomes "", so stray spaces do not send
                // an 80G row to part II; matching is case-sensitive.
                string strSection = sprDeduction_Sheet1.Cells[i, 0].Text.Trim();
                switch (strSection ?? "")
                {
                    case "80G":
                    case "80GGA":
                    case "80GGC":
                        {
                            txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }
                    default:
                        {
                            txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(txtDeductVIAII.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                            break;
                        }
                }

                txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                txtTotalDeductionAllowable.Text = Conversions.ToString(Conversion.Val(txtTotalDeductionAllowable.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
            }
        }
		/// <summary>
		/// When the section combo closes, sets a hint note on the amount cell of the same row, or
		/// clears the note for sections not listed. For 80DD, 80DDB and 80U it also changes the
		/// row's combo cell through Set80ComboCellTypeText.
		/// </summary>
		private void sprDeduction_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = sprDeduction_Sheet1.Cells[e.Row, 0].Text;
			if (Operators.CompareString(text, "80CCG", TextCompare: false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
				return;
			}
			if (Operators.CompareString(text, "80DD", TextCompare: false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
				string comboCellText = "80DD";
				// The checked cast to short throws for a row index above 32767.
				short rowNum = checked((short)e.Row);
				FarPoint.Win.Spread.SheetView sheetView = sprDeduction_Sheet1;
				// The sheet is passed by ref and written back to the field, so a sheet replaced by
				// the callee becomes the form's sheet.
				TPITRMod1.Set80ComboCellTypeText(comboCellText, rowNum, ref sheetView);
				sprDeduction_Sheet1 = sheetView;
			}
			else if (Operators.CompareString(text, "80DDB", TextCompare: false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 60000";
				string comboCellText2 = "80DDB";
				short rowNum2 = checked((short)e.Row);
				FarPoint.Win.Spread.SheetView sheetView = sprDeduction_Sheet1;
				TPITRMod1.Set80ComboCellTypeText(comboCellText2, rowNum2, ref sheetView);
				sprDeduction_Sheet1 = sheetView;
			}
			else if (Operators.CompareString(text, "80CCDEmployeeOrSE", TextCompare: false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
			}
			else if (Operators.CompareString(text, "80CCDEmployer", TextCompare: false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employers Contribution";
			}
			else if (Operators.CompareString(text, "80U", TextCompare: false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
				string comboCellText3 = "80U";
				short rowNum3 = checked((short)e.Row);
				FarPoint.Win.Spread.SheetView sheetView = sprDeduction_Sheet1;
				TPITRMod1.Set80ComboCellTypeText(comboCellText3, rowNum3, ref sheetView);
				sprDeduction_Sheet1 = sheetView;
			}
			else
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "";
			}
		}

		
		private void sprDeduction_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			// Marks the deduction grid as the active spread for shared commands.
			TPITRMod1.activeSpread = sprDeduction;
		}

		private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// Adds a row to the other-exempt grid when the user moves forward past its end.
				sprOtherExemptDetails_Sheet1.RowCount = checked(sprOtherExemptDetails_Sheet1.RowCount + 1);
			}
		}

		private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Sums column 2 into the other-exempt box; with no non-empty rows the last index is
			// -1, the loop exits at once and the box stays blank.
			txtOtherExemptIncome.Text = "";
			short num = checked((short)(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1));
			short num2 = 0;
			while (true)
			{
				short num3 = num2;
				short num4 = num;
				if (num3 > num4)
				{
					break;
				}
				txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherExemptDetails_Sheet1.Cells[(int)num2, 2].Value)));
				unchecked
				{
					num2 = (short)(num2 + 1);
				}
			}
		}

        private void sprTrading_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The trading grid uses fixed positions in column 6. Row 5 is rows 2–4, row 16 is rows
            // 8–15, row 17 is rows 5, 6 and 16, and row 19 is rows 17 and 18. Later lines read
            // cells written by earlier ones, so these lines must keep this order. Rows 2, 3 and 4
            // holding 100, 200 and 300 give 600 in row 5.
            sprTrading_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value));
            sprTrading_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value));
            sprTrading_Sheet1.Cells[17, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value));
            sprTrading_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value));
            // Row 26 sums rows 23–25, and row 39 sums rows 28–38.
            sprTrading_Sheet1.Cells[26, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value));
            sprTrading_Sheet1.Cells[39, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[28, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[29, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[30, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[31, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[32, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[33, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[34, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[35, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[36, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[37, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[38, 6].Value));
            // Row 41 is row 19 less rows 20, 21, 26, 39 and 40, so it needs rows 19, 26 and 39
            // computed above.
            sprTrading_Sheet1.Cells[41, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[19, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[20, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[21, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[26, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[39, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[40, 6].Value));
            // The P&L account's first amount is the trading result plus rows 43 and 45. It is set
            // as a number, and the P&L handler is then called directly so that the P&L totals
            // follow.
            sprPLAccount_Sheet1.Cells[0, 6].Value = Conversion.Val(sprTrading_Sheet1.Cells[41, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[43, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[45, 6].Value);
            sprPLAccount_Change(null, null);
        }

        private void txtTotalDeductionAllowable_TextChanged(object sender, EventArgs e)
        {
            // Copies the allowable total into the Chapter VI-A box through Val, so a blank total
            // shows as "0".
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtTotalDeductionAllowable.Text));
        }
    }
}
