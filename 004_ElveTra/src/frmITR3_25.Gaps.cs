/*
 * Keeps the return's figures in step across the form's grids and boxes, and moves them to and from
 * the database and a Word document. Wrapper properties hold each control and, where handlers are
 * listed, move those handlers from the old control to the new one whenever the property is
 * reassigned. Change and TextChanged handlers rebuild totals from zero on every edit: donation
 * grids, capital gains deduction grids, Chapter VI-A rows, health insurance caps and the
 * updated-return tax chain (aggregate liability, then additional liability, then net payable, then
 * tax due). FillDonations and SavePL_BS_DetailsinFin read and write rows keyed by
 * TPITRMod1.intAssesseeNo with strAY or strFY, and the save handler must run
 * clsSaveData.SaveToDataBase before SavePL_BS_DetailsinFin, because only the first yields the
 * assessee number. The grids' MouseDown handlers store the clicked grid in TPITRMod1.activeSpread,
 * which mnuPreview_Click later reads to choose what to print.
 */
using BriteRex.API21;
using ElvaTec;
using ElveTra.My;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.Model;
using FarPoint.Win;
using Microsoft.VisualBasic.FileIO;
using MySql.Data.MySqlClient;
using System.IO.Compression;
using System.IO;
using System.Net.NetworkInformation;
using System.Reflection;
using System.Security.Cryptography;
using static ElvaTec.clsLogin;
using BriteRex;
using ElveTra;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using ITRJson = BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon;
using ITRSave = BriteRex.API21.ITR3_24MainJson.ITRJSon;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Net.Sockets;
using System.Net;
using System.Runtime.CompilerServices;
using System.Runtime.Versioning;
using System.Windows.Forms;
using System;

// Members that the files of frmITR3_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR3_25
    {


        /// <summary>
        /// Builds the updated-return acknowledgement from a Word template by filling named
        /// bookmarks with form values, saves it under the ITRWord folder, then either passes it to
        /// TPITRMod1.ConvertPDF or opens it, depending on chkPDF. TPITRMod1.strAY feeds both the AY
        /// bookmark and the output file name, so it must be set before this runs. Amounts come from
        /// the ITR-U boxes that the tax chain further down keeps current.
        /// </summary>
        private void AcknowledgementPreview()
        {
            // The PAN is needed for the per-character PAN bookmarks and for the output file name,
            // so an empty PAN stops the acknowledgement before any file is read.
            if (string.Compare(txtPAN.Text, "") == 0)
            {
                // MsgBox blocks until the user dismisses it. The return comes before the cursor is
                // changed, so nothing has to be restored on this path.
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
                return;
            }
            // The form's Cursor shows the wait cursor over this form while the document is built.
            // Only the last statement of the method puts it back.
            Cursor = Cursors.WaitCursor;
            string strPath = Application.StartupPath + "\\Report" + "\\Acknowledgement20U";
            // The template is loaded from a fixed path under the startup folder, with no
            // extension, as DOCX. A missing template throws here, and the wait cursor set above is
            // never reset.
            var document = new WordDocument(Application.StartupPath + "\\Report" + "\\Acknowledgement20U", FormatType.Docx);
            // Get the Bookmarks from the template and replace with user input data
            BookmarksNavigator BN = new BookmarksNavigator(document);
            // Only the name, date, IP and verification fields take this bold 11pt Times format;
            // the other inserts keep the template's formatting at the bookmark. chrFormat is never
            // applied.
            WCharacterFormat characterformat = new WCharacterFormat(document);
            WCharacterFormat chrFormat = new WCharacterFormat(document);
            characterformat.Bold = true;
            characterformat.FontSize = 11f;
            characterformat.FontName = "Times New Roman";
            // MoveToBookmark positions the navigator and the following InsertText writes at that
            // spot. Each Move and Insert pair must therefore stay together; splitting them would
            // write a value into the wrong bookmark.
            BN.MoveToBookmark("AY");
            BN.InsertText(Strings.Trim(TPITRMod1.strAY));
            // The full name is built from the three parts. Trim removes only outer spaces, so a
            // blank middle name leaves a double space inside: "A", "", "B" gives "A  B".
            BN.MoveToBookmark("ReceivedWithanks");
            BN.InsertText(Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text));
            BN.MoveToBookmark("FirstName");
            BN.InsertText(txtFirstName.Text).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("MiddleName");
            BN.InsertText(txtMiddleName.Text).ApplyCharacterFormat(characterformat);
            BN.MoveToBookmark("LastName");
            BN.InsertText(txtLastName.Text).ApplyCharacterFormat(characterformat);
            // The form number is fixed text and is not taken from any control.
            BN.MoveToBookmark("FormNumber");
            BN.InsertText("ITR-3U");
            // Status and filing section are inserted as the combos' visible text. With nothing
            // selected an empty string goes in.
            BN.MoveToBookmark("Status");
            BN.InsertText(cboStatus.Text);
            BN.MoveToBookmark("filed_us");
            BN.InsertText(cboReturnCode.Text);
            BN.MoveToBookmark("eAckNo");
            BN.InsertText(txtITRUAck.Text);
            BN.MoveToBookmark("PAN1");
            // Each PAN character goes into its own box. Strings.Mid returns an empty string past
            // the end of the text, so a short PAN leaves the trailing boxes blank instead of
            // throwing.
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
            // The PIN is split the same way into six single-character boxes, with blanks for a
            // shorter PIN.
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

            // Dns.GetHostEntry resolves the local machine's name. If the lookup throws, the method
            // ends here, before anything has been saved.
            string ip = string.Empty;
            // This keeps the last IPv4 address the host reports, not the first. If there is none,
            // the IPAddress bookmark receives an empty string.
            foreach (IPAddress ip2 in Dns.GetHostEntry(Dns.GetHostName()).AddressList)
            {
                // Only InterNetwork, that is IPv4, entries are considered. IPv6 addresses in the
                // list are skipped.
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

            // The Ack1 amounts come from the ITR-U boxes that
            // txtAggTaxLiaRefundNotIssue_TextChanged and its chain fill. Running the preview
            // before that chain has run prints whatever those boxes hold at the time.
            BN.MoveToBookmark("Ack1b");
            BN.InsertText(txtITRUTotIncPartBTI.Text);
            BN.MoveToBookmark("Ack1b1");
            BN.InsertText(txtITRUtotInconLastValidRet.Text);
            BN.MoveToBookmark("Ack1e");
            // These amounts pass through Val and back to text, so blank fields print as "0" and
            // any formatting in the box is dropped. The neighbouring fields are inserted as typed.
            BN.InsertText(Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text)));
            BN.MoveToBookmark("Ack1f");
            BN.InsertText(txtITRUAddiTaxLia.Text);
            BN.MoveToBookmark("Ack1g");
            BN.InsertText(Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text)));
            BN.MoveToBookmark("Ack1h");
            BN.InsertText(Conversions.ToString(Conversion.Val(txtITRUTax140B.Text)));
            BN.MoveToBookmark("Ack1i");
            BN.InsertText(txtITRUTaxDue.Text);

            // The output name is PAN + the first four characters of the AY + "_ITR3U_Ack". The
            // save overwrites any earlier acknowledgement for the same PAN and year.
            document.Save(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR3U_Ack.docx");

            // Either way the DOCX stays on disk at the saved path. Only the way it is presented
            // depends on the check box.
            if (chkPDF.Checked)
            {
                // ConvertPDF is passed the path without ".docx", while the Word branch opens the
                // path with the extension.
                TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR3U_Ack");
            }
            else
            {
                // The saved DOCX is opened with whatever program the shell associates with .docx.
                Process.Start(Application.StartupPath + "\\ITRWord\\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR3U_Ack.docx");
            }
            Cursor = Cursors.Default;
        }

	/// <summary>
	/// Plain wrapper over its backing field with no handlers. The Synchronized attribute makes the
	/// setter lock on the form instance while it assigns.
	/// </summary>
	internal virtual CheckBox ChkuploadITR
	{
		get
		{
			return _ChkuploadITR;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_ChkuploadITR = value;
		}
	}
		/// <summary>
		/// Loads stored donations for TPITRMod1.intAssesseeNo and TPITRMod1.strAY into four 80G
		/// grids, choosing the grid from the donation name. It then loads the 80GGA table rows into
		/// spr80GGA and spr80RA and runs each grid's Change handler so the total boxes match.
		/// TPITRMod1.strsql is overwritten with each query and is left holding the last one.
		/// </summary>
		private void FillDonations()
		{
			DataTable dataTable = new DataTable();
			// There is one write cursor per 80G grid. A cursor moves only when a row is placed in
			// its own grid, so each grid is filled from row 0 with no gaps, whatever order the
			// table returns.
			int rowGA = 0;
			int rowGB = 0;
			int rowGC = 0;
			int rowGD = 0;
			// Single quotes in the AY are doubled so the value can sit inside the quoted literal.
			// The assessee number is appended as an unquoted integer.
			string commandText = "select * from Donation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
			TPITRMod1.strsql = commandText;
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// With no rows the loop is skipped, but the Change handlers below still run, so the
			// totals are recomputed from whatever the grids already hold.
			if (dataTable.Rows.Count > 0)
			{
				int lastRow = checked(dataTable.Rows.Count - 1);
				for (int i = 0; i <= lastRow; i = checked(i + 1))
				{
					// A DBNull donation name becomes "". That falls into the first case group
					// along with the listed names.
					string text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["strDonation"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["strDonation"])));
					// Names are matched exactly and case-sensitively. A name that matches no case
					// is skipped and takes no row in any grid.
					switch (text)
					{
						case "National Defence Fund":
						case "Maharashtra Chief Minister's Relief Fund":
						case "Prime Minister's National Relief Fund":
						case "Prime Minister's Armenia Earthquake Relief Fund":
						case "National Foundation for Communal Harmony":
						case "Approved University or Educational Institution of National Eminence":
						case "Africa (Public Contribution-India) Fund":
						case "Donations having no monitory ceiling":
						case "Chief Minister Relief Fund":
						case "Clean Ganga Fund":
						case "":
						case "National Children's Fund":
						case "Zila Saksharta Samiti":
						case "National Blood Transfusion Council and State Council for Blood Transfusion":
						case "State Govt for the Medical Relief to the poor":
						case "Central Welfare Fund of the Air Force":
						case "Central Welfare Fund of the Indian Naval Benevolent":
						case "Central Welfare Fund of the Army":
						case "Andhra Pradesh Chief Minister Cyclone Relief Fund":
						case "National Illness Assistance Fund":
						case "Lieutenant Govt Relief Fund":
						case "National Sport Fund":
						case "National Cultural Fund":
						case "Technology Development and Application Fund":
						case "Swachh Bharat Kosh":
						case "National fund for control of Drug Abuse":
						case "PM Cares Fund":
						case "Donations deductible 100% of without Qualifying amount":
							// A row is added only when the cursor has reached the sheet's current
							// RowCount, so existing rows are reused first. Example: RowCount 3 and
							// rowGA 3 grow the sheet to 4 before row 3 is written.
							if (rowGA >= spr80GA_Sheet1.RowCount)
							{
								spr80GA_Sheet1.RowCount = checked(spr80GA_Sheet1.RowCount + 1);
							}
							spr80GA_Sheet1.Cells[rowGA, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])));
							spr80GA_Sheet1.Cells[rowGA, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])));
							spr80GA_Sheet1.Cells[rowGA, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])));
							spr80GA_Sheet1.Cells[rowGA, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])));
							spr80GA_Sheet1.Cells[rowGA, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])));
							spr80GA_Sheet1.Cells[rowGA, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])));
							// Column 6 holds the cash part and column 7 the rest, DonationAmt
							// minus CashDonation. Column 8 adds the two cells just written, so it
							// equals DonationAmt. Example: DonationAmt 10000 and CashDonation 2500
							// give 2500, 7500 and 10000. A DBNull amount turns into "" through
							// ToString and counts as 0 through Val.
							spr80GA_Sheet1.Cells[rowGA, 6].Value = Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GA_Sheet1.Cells[rowGA, 7].Value = Conversion.Val(dataTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GA_Sheet1.Cells[rowGA, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[rowGA, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[rowGA, 7].Value));
							// The deductible amount is copied from the stored row. It is not
							// worked out here from the donation amount.
							spr80GA_Sheet1.Cells[rowGA, 9].Value = Conversion.Val(dataTable.Rows[i]["DonationDeductibleAmt"].ToString());
							// These two columns are copied through ToString with no DBNull test.
							// DBNull.ToString returns "", so a missing value shows as a blank
							// cell.
							spr80GA_Sheet1.Cells[rowGA, 10].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
							spr80GA_Sheet1.Cells[rowGA, 11].Text = dataTable.Rows[i]["IFSCCode"].ToString();
							rowGA = checked(rowGA + 1);
							break;
						// These names go to spr80GB, which uses the same twelve-column layout and
						// the same amount split as spr80GA.
						case "Prime Minister's Drought Relief Fund":
						case "Jawaharlal Nehru Memorial Fund":
						case "Indira Gandhi Memorial Trust":
						case "Rajiv Gandhi Foundation":
						case "Donations deductible 50% of without Qualifying amount":
							if (rowGB >= spr80GB_Sheet1.RowCount)
							{
								spr80GB_Sheet1.RowCount = checked(spr80GB_Sheet1.RowCount + 1);
							}
							spr80GB_Sheet1.Cells[rowGB, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])));
							spr80GB_Sheet1.Cells[rowGB, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])));
							spr80GB_Sheet1.Cells[rowGB, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])));
							spr80GB_Sheet1.Cells[rowGB, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])));
							spr80GB_Sheet1.Cells[rowGB, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])));
							spr80GB_Sheet1.Cells[rowGB, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])));
							spr80GB_Sheet1.Cells[rowGB, 6].Value = Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GB_Sheet1.Cells[rowGB, 7].Value = Conversion.Val(dataTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GB_Sheet1.Cells[rowGB, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[rowGB, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[rowGB, 7].Value));
							spr80GB_Sheet1.Cells[rowGB, 9].Value = Conversion.Val(dataTable.Rows[i]["DonationDeductibleAmt"].ToString());
							spr80GB_Sheet1.Cells[rowGB, 10].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
							spr80GB_Sheet1.Cells[rowGB, 11].Text = dataTable.Rows[i]["IFSCCode"].ToString();
							rowGB = checked(rowGB + 1);
							break;
						// Only this one name routes to spr80GC. The layout is again the same as in
						// spr80GA.
						case "Donations deductible 100% of Qualifying amount":
							if (rowGC >= spr80GC_Sheet1.RowCount)
							{
								spr80GC_Sheet1.RowCount = checked(spr80GC_Sheet1.RowCount + 1);
							}
							spr80GC_Sheet1.Cells[rowGC, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])));
							spr80GC_Sheet1.Cells[rowGC, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])));
							spr80GC_Sheet1.Cells[rowGC, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])));
							spr80GC_Sheet1.Cells[rowGC, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])));
							spr80GC_Sheet1.Cells[rowGC, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])));
							spr80GC_Sheet1.Cells[rowGC, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])));
							spr80GC_Sheet1.Cells[rowGC, 6].Value = Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GC_Sheet1.Cells[rowGC, 7].Value = Conversion.Val(dataTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GC_Sheet1.Cells[rowGC, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[rowGC, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[rowGC, 7].Value));
							spr80GC_Sheet1.Cells[rowGC, 9].Value = Conversion.Val(dataTable.Rows[i]["DonationDeductibleAmt"].ToString());
							spr80GC_Sheet1.Cells[rowGC, 10].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
							spr80GC_Sheet1.Cells[rowGC, 11].Text = dataTable.Rows[i]["IFSCCode"].ToString();
							rowGC = checked(rowGC + 1);
							break;
						// spr80GD has an extra ArnNbr column at index 6. Every amount column and
						// both reference columns therefore sit one place further right than in the
						// other three grids, and its row total in column 9 adds columns 7 and 8.
						case "Donations deductible 50% of Qualifying amount":
							if (rowGD >= spr80GD_Sheet1.RowCount)
							{
								spr80GD_Sheet1.RowCount = checked(spr80GD_Sheet1.RowCount + 1);
							}
							spr80GD_Sheet1.Cells[rowGD, 0].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["DonationFor"])));
							spr80GD_Sheet1.Cells[rowGD, 1].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["Address1"])));
							spr80GD_Sheet1.Cells[rowGD, 2].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["City"])));
							spr80GD_Sheet1.Cells[rowGD, 3].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["State"])));
							spr80GD_Sheet1.Cells[rowGD, 4].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PinCode"])));
							spr80GD_Sheet1.Cells[rowGD, 5].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["PAN"])));
							spr80GD_Sheet1.Cells[rowGD, 6].Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["ArnNbr"])), "", RuntimeHelpers.GetObjectValue(dataTable.Rows[i]["ArnNbr"])));
							spr80GD_Sheet1.Cells[rowGD, 7].Value = Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GD_Sheet1.Cells[rowGD, 8].Value = Conversion.Val(dataTable.Rows[i]["DonationAmt"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashDonation"].ToString());
							spr80GD_Sheet1.Cells[rowGD, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[rowGD, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[rowGD, 8].Value));
							spr80GD_Sheet1.Cells[rowGD, 10].Value = Conversion.Val(dataTable.Rows[i]["DonationDeductibleAmt"].ToString());
							spr80GD_Sheet1.Cells[rowGD, 11].Text = dataTable.Rows[i]["TransactionRefr"].ToString();
							spr80GD_Sheet1.Cells[rowGD, 12].Text = dataTable.Rows[i]["IFSCCode"].ToString();
							rowGD = checked(rowGD + 1);
							break;
					}
				}
			}
			// The four total handlers are called directly, each with null sender and args, so they
			// must not read either argument. This keeps the total boxes matched to the rows just
			// loaded.
			spr80GB_Change(null, null);
			spr80GA_Change(null, null);
			spr80GC_Change(null, null);
			spr80GD_Change(null, null);
			// The 80GGA rows are read into a fresh table for the same assessee and year, with the
			// AY quoted the same way.
			string commandText2 = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
			dataTable = new DataTable();
			TPITRMod1.strsql = commandText2;
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			int lastRow80GGA = checked(dataTable.Rows.Count - 1);
			for (int i = 0; i <= lastRow80GGA; i = checked(i + 1))
			{
				// The test is against RowCount - 1, so the sheet always keeps at least one spare
				// row after the last filled one. Example: RowCount 1 and i = 0 grow it to 2 before
				// row 0 is written.
				if (i >= checked(spr80GGA_Sheet1.RowCount - 1))
				{
					spr80GGA_Sheet1.RowCount = checked(spr80GGA_Sheet1.RowCount + 1);
				}
				// Values are copied as plain text with no number conversion. The totals handler
				// reads them later through Val, where a blank counts as 0.
				spr80GGA_Sheet1.Cells[i, 0].Text = dataTable.Rows[i]["strDonation"].ToString();
				spr80GGA_Sheet1.Cells[i, 1].Text = dataTable.Rows[i]["DonationFor"].ToString();
				spr80GGA_Sheet1.Cells[i, 2].Text = dataTable.Rows[i]["Address1"].ToString();
				spr80GGA_Sheet1.Cells[i, 3].Text = dataTable.Rows[i]["City"].ToString();
				spr80GGA_Sheet1.Cells[i, 4].Text = dataTable.Rows[i]["State"].ToString();
				spr80GGA_Sheet1.Cells[i, 5].Text = dataTable.Rows[i]["PinCode"].ToString();
				spr80GGA_Sheet1.Cells[i, 6].Text = dataTable.Rows[i]["PAN"].ToString();
				spr80GGA_Sheet1.Cells[i, 7].Text = dataTable.Rows[i]["CashDonation"].ToString();
				spr80GGA_Sheet1.Cells[i, 8].Text = dataTable.Rows[i]["DonationAmt"].ToString();
				spr80GGA_Sheet1.Cells[i, 9].Text = dataTable.Rows[i]["DonationTotal"].ToString();
				spr80GGA_Sheet1.Cells[i, 10].Text = dataTable.Rows[i]["DonationEligible"].ToString();
			}
			spr80GGA_Change(null, null);
			// The rows this query returns fill spr80RA the same way: one spare row is kept, values
			// are copied as text, and the columns start at DonationFor.
			string commandText3 = "select * from Donation80GGA where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + Convert.ToString(TPITRMod1.strAY).Replace("'", "''") + "'";
			dataTable = new DataTable();
			TPITRMod1.strsql = commandText3;
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			int lastRow80RA = checked(dataTable.Rows.Count - 1);
			for (int i = 0; i <= lastRow80RA; i = checked(i + 1))
			{
				if (i >= checked(spr80RA_Sheet1.RowCount - 1))
				{
					spr80RA_Sheet1.RowCount = checked(spr80RA_Sheet1.RowCount + 1);
				}
				spr80RA_Sheet1.Cells[i, 0].Text = dataTable.Rows[i]["DonationFor"].ToString();
				spr80RA_Sheet1.Cells[i, 1].Text = dataTable.Rows[i]["Address1"].ToString();
				spr80RA_Sheet1.Cells[i, 2].Text = dataTable.Rows[i]["City"].ToString();
				spr80RA_Sheet1.Cells[i, 3].Text = dataTable.Rows[i]["State"].ToString();
				spr80RA_Sheet1.Cells[i, 4].Text = dataTable.Rows[i]["PinCode"].ToString();
				spr80RA_Sheet1.Cells[i, 5].Text = dataTable.Rows[i]["PAN"].ToString();
				spr80RA_Sheet1.Cells[i, 6].Text = dataTable.Rows[i]["CashDonation"].ToString();
				spr80RA_Sheet1.Cells[i, 7].Text = dataTable.Rows[i]["DonationAmt"].ToString();
				spr80RA_Sheet1.Cells[i, 8].Text = dataTable.Rows[i]["DonationTotal"].ToString();
				spr80RA_Sheet1.Cells[i, 9].Text = dataTable.Rows[i]["DonationEligible"].ToString();
			}
			dataTable.Dispose();
			// spr80RA_Change runs last, so its total reflects the rows just written.
			spr80RA_Change(null, null);
		}

        /// <summary>
        /// Replaces the stored profit-and-loss detail rows for assessee intFinAss and
        /// TPITRMod1.strFY with rows built from the form's dtPL_ tables. It deletes the old set,
        /// builds one new row per source row in a table with the stored layout, and writes them all
        /// in a single UpdateDataSet call at the end.
        /// </summary>
        private void SavePL_BS_DetailsinFin(long intFinAss)
        {
            // Backslashes and single quotes in the year are doubled so the value can sit inside
            // the quoted SQL literals below.
            string strSafeFY = (TPITRMod1.strFY ?? "").Replace("\\", "\\\\").Replace("'", "''");
            // Every stored row for this assessee and year is removed first, so a save replaces the
            // old set rather than adding to it.
            TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss + " And FY='" + strSafeFY + "'";
            Connect.RunSql(TPITRMod1.strsql);

            // Run after the delete, this select returns no rows. The table it fills gives the
            // column layout for new rows, and the same text is passed to UpdateDataSet at the end.
            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss + " and FY='" + strSafeFY + "'";

            // odt has the table's columns but no rows. Every NewRow below takes that layout.
            DataTable odt = Connect.GetTable(TPITRMod1.strsql);
            DataRow odr;

            //'For  AOI
            var loopTo = dtPL_AOI.Rows.Count - 1;
            // One row is saved per source row. An empty source table adds nothing.
            for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                // AssesseeNo is stored as the text of intFinAss and FY as the raw TPITRMod1.strFY.
                // The quote doubling in strSafeFY applies only to the SQL text.
                odr = odt.NewRow();
                odr["AssesseeNo"] = intFinAss.ToString();
                odr["FY"] = TPITRMod1.strFY;
                // Header is the label that GetHeaderText gives for the row's Description code:
                // "PL_AOI" becomes "Any other income-PL Account", and an unknown code is stored
                // unchanged.
                odr["Header"] = GetHeaderText(dtPL_AOI.Rows[i]["Description"].ToString());
                // These rows always get an empty BusinessName and the AccountType "PL". Col1 goes
                // to the column named Discription and Col2 to Amount, both as text.
                odr["BusinessName"] = "";
                odr["AccountType"] = "PL";
                odr["Discription"] = dtPL_AOI.Rows[i]["Col1"].ToString();
                odr["Amount"] = dtPL_AOI.Rows[i]["Col2"].ToString();
                odt.Rows.Add(odr);
            }
            //'Others expenses
            var loopTo2 = dtPL_OthEx.Rows.Count - 1;
            // Other expenses use the same mapping: Description through GetHeaderText, Col1 to
            // Discription and Col2 to Amount.
            for (int i = 0, loopTo3 = loopTo2; i <= loopTo3; i++)
            {
                odr = odt.NewRow();
                odr["AssesseeNo"] = intFinAss.ToString();
                odr["FY"] = TPITRMod1.strFY;
                odr["Header"] = GetHeaderText(dtPL_OthEx.Rows[i]["Description"].ToString());
                odr["BusinessName"] = "";
                odr["AccountType"] = "PL";
                odr["Discription"] = dtPL_OthEx.Rows[i]["Col1"].ToString();
                odr["Amount"] = dtPL_OthEx.Rows[i]["Col2"].ToString();
                odt.Rows.Add(odr);
            }
            //'Bad debts
            var loopTo4 = dtPL_BadD.Rows.Count - 1;
            // Bad debts use the same mapping. GetHeaderText labels "PL_BadD" as "Bad debts-PL
            // Account".
            for (int i = 0, loopTo5 = loopTo4; i <= loopTo5; i++)
            {
                odr = odt.NewRow();
                odr["AssesseeNo"] = intFinAss.ToString();
                odr["FY"] = TPITRMod1.strFY;
                odr["Header"] = GetHeaderText(dtPL_BadD.Rows[i]["Description"].ToString());
                odr["BusinessName"] = "";
                odr["AccountType"] = "PL";
                odr["Discription"] = dtPL_BadD.Rows[i]["Col1"].ToString();
                odr["Amount"] = dtPL_BadD.Rows[i]["Col2"].ToString();
                odt.Rows.Add(odr);
            }
            //'Other bad debts
            var loopTo6 = dtPL_OthBadD.Rows.Count - 1;
            for (int i = 0, loopTo7 = loopTo6; i <= loopTo7; i++)
            {
                odr = odt.NewRow();
                odr["AssesseeNo"] = intFinAss.ToString();
                odr["AY"] = TPITRMod1.strFY;
                odr["Description"] = "PLBaddbts";
                odr["Col1"] = dtPL_OthBadD.Rows[i]["Col1"].ToString();
                odr["Col2"] = dtPL_OthBadD.Rows[i]["Col2"].ToString();
                odr["Col3"] = dtPL_OthBadD.Rows[i]["Col3"].ToString();
                odr["Col4"] = dtPL_OthBadD.Rows[i]["Col4"].ToString();
                odr["Col5"] = dtPL_OthBadD.Rows[i]["Col5"].ToString();
                odr["Col6"] = dtPL_OthBadD.Rows[i]["Col6"].ToString();
                odr["Col7"] = dtPL_OthBadD.Rows[i]["Col7"].ToString();
                odr["Col8"] = dtPL_OthBadD.Rows[i]["Col8"].ToString();
                odr["Col9"] = dtPL_OthBadD.Rows[i]["Col9"].ToString();
                odr["Col10"] = dtPL_OthBadD.Rows[i]["Col10"].ToString();
                odr["ITRType"] = "";
                odt.Rows.Add(odr);
            }
            //'Total other reciepts
            var loopTo8 = dtPL_TR_OOR.Rows.Count - 1;
            // Other operating revenue rows use the same mapping, and GetHeaderText labels
            // "PL_TR_OOR" as "Other operating revenues-Trading".
            for (int i = 0, loopTo9 = loopTo8; i <= loopTo9; i++)
            {
                odr = odt.NewRow();
                odr["AssesseeNo"] = intFinAss.ToString();
                odr["FY"] = TPITRMod1.strFY;
                odr["Header"] = GetHeaderText(dtPL_TR_OOR.Rows[i]["Description"].ToString());
                odr["BusinessName"] = "";
                odr["AccountType"] = "PL";
                odr["Discription"] = dtPL_TR_OOR.Rows[i]["Col1"].ToString();
                odr["Amount"] = dtPL_TR_OOR.Rows[i]["Col2"].ToString();
                odt.Rows.Add(odr);
            }
            //'Total other expenses
            var loopTo10 = dtPL_TR_ODE.Rows.Count - 1;
            // Other direct expense rows use the same mapping, and "PL_TR_ODE" maps to "Other
            // direct expenses-Trading".
            for (int i = 0, loopTo11 = loopTo10; i <= loopTo11; i++)
            {
                odr = odt.NewRow();
                odr["AssesseeNo"] = intFinAss.ToString();
                odr["FY"] = TPITRMod1.strFY;
                odr["Header"] = GetHeaderText(dtPL_TR_ODE.Rows[i]["Description"].ToString());
                odr["BusinessName"] = "";
                odr["AccountType"] = "PL";
                odr["Discription"] = dtPL_TR_ODE.Rows[i]["Col1"].ToString();
                odr["Amount"] = dtPL_TR_ODE.Rows[i]["Col2"].ToString();
                odt.Rows.Add(odr);
            }
            // Rows added to odt are written back using the same select text. Nothing reaches the
            // database until this call.
            Connect.UpdateDataSet(TPITRMod1.strsql, odt);

        }

        /// <summary>
        /// Plain wrapper for the tab page. No handlers are moved when it is reassigned.
        /// </summary>
        internal virtual TabPage TabPage10
        {
            get
            {
                return _TabPage10;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage10 = value;
            }
        }

		/// <summary>
		/// Saves the form's data to the computation. clsSaveData.SaveToDataBase("3") runs first and
		/// leaves the assessee number in lnAssNo, which SavePL_BS_DetailsinFin then needs. Swapping
		/// the two calls would pass the number before the save has set it.
		/// </summary>
		private void btnSaveToComputation_Click(object sender, EventArgs e)
		{
			clsSaveData funSave;

			// During an import (TPITRMod1.blnImportITR) the save runs with no confirmation and
			// shows no success message afterwards.
			if (TPITRMod1.blnImportITR == true)
			{
				funSave = new clsSaveData();
				funSave.SaveToDataBase("3");
				// lnAssNo is turned into text and back into a long. Text that is not a number
				// makes ToLong throw before any profit-and-loss row is written.
				SavePL_BS_DetailsinFin(Conversions.ToLong(funSave.lnAssNo.ToString()));
				funSave = null;
				return;
			}

			// Outside an import the user has to confirm first. Answering No saves nothing.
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
        /// cbo2 and cbo3 are plain wrappers with no handlers attached.
        /// </summary>
        internal virtual ComboBox cbo2
        {
            get { return _cbo2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cbo2 = value; }
        }
        internal virtual ComboBox cbo3
        {
            get { return _cbo3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cbo3 = value; }
        }

	/// <summary>
	/// Plain wrapper. The setter locks on the form instance and moves no handlers.
	/// </summary>
	internal virtual ComboBox cboAuditAct
	{
		get
		{
			return _cboAuditAct;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboAuditAct = value;
		}
	}

	/// <summary>
	/// Only the exact text "No" enables the three dependent combos; the comparison is
	/// case-sensitive because TextCompare is false. Any other text disables them, and their current
	/// values stay as they are.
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
	/// Unlike cboSeniorCitizenFlag, text other than "Yes" or "No" changes nothing here, so the
	/// boxes keep their last enabled state.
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
			// The non-senior boxes are zeroed when they are disabled, so only one set of parent
			// amounts can reach the totals.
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
			// The "No" branch re-enables only the non-senior premium and check-up boxes. There is
			// no non-senior medical expenditure box for parents.
			txtHlthInsPremParents.Enabled = true;
			txtPrevHlthChckUpParents.Enabled = true;
		}
	}

		/// <summary>
		/// Has three states: "Yes" enables only the senior-citizen boxes, "No" enables only the
		/// regular boxes, and any other text disables both sets. Whichever boxes are disabled are
		/// also zeroed, so only one set of amounts can feed the totals.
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
		/// Only the exact text "Yes" enables the dependent fields. Every other value, including
		/// blank, disables them and resets the combos to "" and the amounts to "0", so hidden
		/// fields never keep stale figures.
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
        /// The chk44 check boxes are plain wrappers. None of them moves a handler when reassigned.
        /// </summary>
        internal virtual CheckBox chk44ABOther
        {
            get
            {
                return _chk44ABOther;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ABOther = value;
            }
        }

        internal virtual CheckBox chk44ABsales
        {
            get
            {
                return _chk44ABsales;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ABsales = value;
            }
        }

        internal virtual CheckBox chk44AD
        {
            get
            {
                return _chk44AD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44AD = value;
            }
        }

        internal virtual CheckBox chk44ADA
        {
            get
            {
                return _chk44ADA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44ADA = value;
            }
        }

        internal virtual CheckBox chk44AE
        {
            get
            {
                return _chk44AE;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44AE = value;
            }
        }

        internal virtual CheckBox chk44BB
        {
            get
            {
                return _chk44BB;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk44BB = value;
            }
        }

	internal virtual CheckBox chkEditGCSetoff
	{
		get
		{
			return _chkEditGCSetoff;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkEditGCSetoff = value;
		}
	}
		/// <summary>
		/// Prints the grid the user last clicked. TPITRMod1.activeSpread is set by the grids'
		/// MouseDown handlers, so a sheet must be clicked first. The grid's Name selects the case,
		/// and in most cases either a total box or the row count decides whether anything prints.
		/// </summary>
		private void mnuPreview_Click(object sender, EventArgs e)
		{
			string Title = null;
			if ((TPITRMod1.activeSpread == null))
			{
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}
			// The header joins the assessee name, the AY, the return name and the active control's
			// Tag with "/n" markers for PrintSpreadSheet. Operators.AddObject is used because Tag
			// is typed object.
			string Header = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-3 " + "/n /n", ActiveControl.Tag), "/n"));
			string str = TPITRMod1.activeSpread.Name;
			// A null Name becomes "", which matches no case. Any grid not listed here prints
			// nothing.
			switch (str ?? "")
			{
				case "sprSalary":
					{
						// Title is a print-format prefix followed by the text of the related total
						// box. It goes to PrintSpreadSheet together with the header.
						Title = "/fz\"9\"/fb1/rTotal: " + txtSalaryIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						break;
					}

				case "sprHouseProperty":
					{
						Title = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						break;
					}

				// sprSTCG2 and, further down, sprPLDetails1 have empty cases, so the print command
				// does nothing for them.
				case "sprSTCG2":
					{
						break;
					}
				case "sprSTCG3":
					{
						if (sprITRDetails_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprSTCG4":
					{
						// Grids without a total box print only when they hold data
						// (NonEmptyRowCount > 0), and Title stays null for them.
						if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprDeduct9":
					{
						if (sprDeduct9_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprCGDeduct":
					{
						// Grids with a total box print only when Val of that total is above 0, so
						// a blank, zero or negative total prints nothing. Val stops at the first
						// character it cannot read: "1,200" reads as 1, which still passes.
						if ((Conversion.Val(txtTotalDeductClaim.Text) > 0d))
						{
							Title = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprOSOther":
					{
						if ((Conversion.Val(txtOtherGrossIncome.Text) > 0d))
						{
							Title = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprOS2":
					{
						if ((Conversion.Val(txtDTAA.Text) > 0d))
						{
							Title = "/fz\"9\"/fb1/rTotal:" + txtDTAA.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprSchUD":
					{
						if ((Conversion.Val(txtUD1.Text) > 0d))
						{
							Title = "/fz\"9\"/fb1/rTotal:" + txtUD1.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprDeduction":
					{
						if ((Conversion.Val(txtTotalDeduction.Text) > 0d))
						{
							Title = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprIncChargebleIT3":
					{
						if ((Conversion.Val(txtSITAXTotal.Text) > 0d))
						{
							Title = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprSchIFPartenerDetail":
					{
						if (sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprAdvanceTax":
					{
						if ((Conversion.Val(txtTotalAdvanceTax.Text) > 0d))
						{
							Title = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprTDS16":
					{
						if ((Conversion.Val(txtTotalTDS16.Text) > 0d))
						{
							Title = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprTDS16A":
					{
						if ((Conversion.Val(txtTDS16A.Text) > 0d))
						{
							Title = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprTDS26QB":
					{
						if ((Conversion.Val(txtSellerTDS.Text) > 0d))
						{
							Title = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprTCS":
					{
						if ((Conversion.Val(txtTotalTCS.Text) > 0d))
						{
							Title = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprSch10AA":
					{
						if ((Conversion.Val(txtTotalSch10AA.Text) > 0d))
						{
							Title = "/fz\"9\"/fb1/rTotal:" + txtTotalSch10AA.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprITR2SchdTR":
					{
						if ((Conversion.Val(txtTotTaxOnFSI.Text) > 0d))
						{
							Title = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprSchBA":
					{
						if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprMinorIncome":
					{
						if (sprMinorIncome_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprITR2SchdFSI":
					{
						if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprITR2SchFAC":
					{
						if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprITR2SchFAD":
					{
						if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprITR2SchFAE":
					{
						if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprITR2SchFAF":
					{
						if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprITR2SchFAG":
					{
						if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprSchITR2FAA":
					{
						if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprITR2SchFAB":
					{
						if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprITR2CoOwnerProp":
					{
						if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprTenantDetails":
					{
						if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprAuditSec":
					{
						if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprPLDetails1":
					{
						break;
					}
				case "sprBusinessActivity":
					{
						if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprGoodsTraded":
					{
						if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprFinishedProduct":
					{
						if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}

				case "sprRawmaterial":
					{
						if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, Title);
						}

						break;
					}
			}
		}
        internal virtual MaskedTextBox mskForm10IEADate2
        {
            get { return _mskForm10IEADate2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskForm10IEADate2 = value; }
        }
        internal virtual MaskedTextBox mskForm10IEADate3
        {
            get { return _mskForm10IEADate3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskForm10IEADate3 = value; }
        }

        /// <summary>
        /// Reassigning the grid moves four handlers from the old control to the new one.
        /// spr80GA_Change among them is also the handler that FillDonations calls directly to
        /// refresh totals.
        /// </summary>
        internal virtual FpSpread spr80GA
        {
            get => _spr80GA;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = spr80GA_Advance;
                MouseEventHandler handler1 = spr80GA_MouseDown;
                ChangeEventHandler handler2 = spr80GA_Change;
                EditorNotifyEventHandler handler3 = spr80GA_EditChange;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance -= handler;
                    ((System.Windows.Forms.Control)_spr80GA).MouseDown -= handler1;
                    _spr80GA.Change -= handler2;
                    _spr80GA.EditChange -= handler3;
                }

                _spr80GA = value;
                if (_spr80GA != null)
                {
                    _spr80GA.Advance += handler;
                    ((System.Windows.Forms.Control)_spr80GA).MouseDown += handler1;
                    _spr80GA.Change += handler2;
                    _spr80GA.EditChange += handler3;
                }
            }
        }

	/// <summary>
	/// Replacing this grid moves Advance, MouseDown, Change and EditChange handlers from the old
	/// control to the new one.
	/// </summary>
	internal virtual FpSpread spr80GB
	{
		get
		{
			return _spr80GB;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Four handlers are kept in locals so the exact same delegate instances are removed
			// from the old grid and added to the new one; the subscribe and unsubscribe lists must
			// stay in step or a grid swap leaks or duplicates a handler.
			AdvanceEventHandler value2 = spr80GB_Advance;
			MouseEventHandler value3 = spr80GB_MouseDown;
			ChangeEventHandler value4 = spr80GB_Change;
			EditorNotifyEventHandler value5 = spr80GB_EditChange;
			FpSpread fpSpread = _spr80GB;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				((Control)fpSpread).MouseDown -= value3;
				fpSpread.Change -= value4;
				fpSpread.EditChange -= value5;
			}
			_spr80GB = value;
			fpSpread = _spr80GB;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				((Control)fpSpread).MouseDown += value3;
				fpSpread.Change += value4;
				fpSpread.EditChange += value5;
			}
		}
	}

        /// <summary>
        /// Same handler move as spr80GA, for the spr80GC grid's Advance, MouseDown, Change and
        /// EditChange handlers.
        /// </summary>
        internal virtual FpSpread spr80GC
        {
            get => _spr80GC;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = spr80GC_Advance;
                MouseEventHandler handler1 = spr80GC_MouseDown;
                ChangeEventHandler handler2 = spr80GC_Change;
                EditorNotifyEventHandler handler3 = spr80GC_EditChange;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance -= handler;
                    ((System.Windows.Forms.Control)_spr80GC).MouseDown -= handler1;
                    _spr80GC.Change -= handler2;
                    _spr80GC.EditChange -= handler3;
                }

                _spr80GC = value;
                if (_spr80GC != null)
                {
                    _spr80GC.Advance += handler;
                    ((System.Windows.Forms.Control)_spr80GC).MouseDown += handler1;
                    _spr80GC.Change += handler2;
                    _spr80GC.EditChange += handler3;
                }
            }
        }

        /// <summary>
        /// Same handler move for spr80GD. Its Change handler is one of the four that FillDonations
        /// calls after loading.
        /// </summary>
        internal virtual FpSpread spr80GD
        {
            get => _spr80GD;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler handler = spr80GD_Advance;
                MouseEventHandler handler1 = spr80GD_MouseDown;
                ChangeEventHandler handler2 = spr80GD_Change;
                EditorNotifyEventHandler handler3 = spr80GD_EditChange;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance -= handler;
                    ((System.Windows.Forms.Control)_spr80GD).MouseDown -= handler1;
                    _spr80GD.Change -= handler2;
                    _spr80GD.EditChange -= handler3;
                }

                _spr80GD = value;
                if (_spr80GD != null)
                {
                    _spr80GD.Advance += handler;
                    ((System.Windows.Forms.Control)_spr80GD).MouseDown += handler1;
                    _spr80GD.Change += handler2;
                    _spr80GD.EditChange += handler3;
                }
            }
        }

		/// <summary>
		/// Rebuilds the four 80GGA totals from zero on each change: cash from column 7, other mode
		/// from 8, total from 9 and eligible from 10, summed over rows up to NonEmptyRowCount.
		/// </summary>
		private void spr80GGA_Change(object sender, ChangeEventArgs e)
		{
			txt80GGACash.Text = Conversions.ToString(0);
			txt80GGAOthMode.Text = Conversions.ToString(0);
			txt80GGADonation.Text = Conversions.ToString(0);
			txt80GGAEligibleDon.Text = Conversions.ToString(0);
			Int16 i = default(Int16);
			// The counter is an Int16, so the row count is cast to short. Blank cells add 0
			// through Val.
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
        /// Plain wrapper for the 80GGA sheet that FillDonations and spr80GGA_Change both use.
        /// </summary>
        internal virtual SheetView spr80GGA_Sheet1
        {
            get => _spr80GGA_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _spr80GGA_Sheet1 = value;
        }

        /// <summary>
        /// Enter enlarges the grid through MaximiseSpread and Leave restores it through
        /// MinimisedSprad. The two handlers work as a pair, so changing one means changing the
        /// other.
        /// </summary>
        private void spr80RA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80RA);
        }

        private void spr80RA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80RA);
        }

        /// <summary>
        /// Each MouseDown handler like this one stores its grid in TPITRMod1.activeSpread, which
        /// mnuPreview_Click reads to choose what to print.
        /// </summary>
        private void sprCG112A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG112A;
        }

        private void sprCG115AD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG115AD;
        }

        private void sprCGDeduction115F_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction115F;
        }

        /// <summary>
        /// Rebuilds the 54B total from column 4 of each row up to NonEmptyRowCount. It restarts
        /// from an empty box, which Val reads as 0.
        /// </summary>
        private void sprCGDeduction54B_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54B.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54B.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54B_Sheet1.Cells[acrdRow, 4].Value)));
        }

        /// <summary>
        /// Same scheme for the 54D grid: clear the box, then add column 4 of each row up to the
        /// last non-empty one.
        /// </summary>
        private void sprCGDeduction54D_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54D.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54D_Sheet1.Cells[acrdRow, 4].Value)));
        }


        private void sprCGDeduction54_Change(object sender, ChangeEventArgs e)
        {
            // The total is cleared to an empty string rather than 0. Val reads "" as 0, so the sum
            // still starts at zero, but with no filled rows the box is left blank.
            txtTotalDeduction54.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54_Sheet1.Cells[acrdRow, 4].Value)));
        }

        /// <summary>
        /// Reassigning the grid moves six handlers, including ComboCloseUp, Change and the Enter
        /// and Leave pair. The old control is read through the getter before the field is replaced.
        /// </summary>
        internal virtual FpSpread sprDeduction
        {
            get
            {
                return _sprDeduction;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprDeduction = sprDeduction;
                if (withEventsField__sprDeduction != null)
                {
                    withEventsField__sprDeduction.Advance -= sprDeduction_Advance;
                    withEventsField__sprDeduction.Change -= sprDeduction_Change;
                    withEventsField__sprDeduction.ComboCloseUp -= sprDeduction_ComboCloseUp;
                    withEventsField__sprDeduction.MouseDown -= sprDeduction_MouseDown;
                    withEventsField__sprDeduction.Enter -= sprDeduction_Enter;
                    withEventsField__sprDeduction.Leave -= sprDeduction_Leave;
                }

                _sprDeduction = value;
                withEventsField__sprDeduction = _sprDeduction;
                if (withEventsField__sprDeduction != null)
                {
                    withEventsField__sprDeduction.Advance += sprDeduction_Advance;
                    withEventsField__sprDeduction.Change += sprDeduction_Change;
                    withEventsField__sprDeduction.ComboCloseUp += sprDeduction_ComboCloseUp;
                    withEventsField__sprDeduction.MouseDown += sprDeduction_MouseDown;
                    withEventsField__sprDeduction.Enter += sprDeduction_Enter;
                    withEventsField__sprDeduction.Leave += sprDeduction_Leave;
                }
            }
        }

        /// <summary>
        /// Plain wrapper for the deduction sheet. sprDeduction_ComboCloseUp writes back through
        /// this setter after TPITRMod1.Set80ComboCellTypeText.
        /// </summary>
        internal virtual SheetView sprDeduction_Sheet1
        {
            get
            {
                return _sprDeduction_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction_Sheet1 = value;
            }
        }

		/// <summary>
		/// When the user moves forward past the last cell, the grid raises Advance with AdvanceNext
		/// true. One row is added so entry can go on without a manual insert.
		/// </summary>
		private void sprDirector_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView sheet = sprDirector_Sheet1;
				sheet.RowCount += 1;
			}
		}

        private void sprEIagri_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEIagri;
        }

        /// <summary>
        /// Same enlarge-on-enter and restore-on-leave pairing as spr80RA, for the DTAA grid.
        /// </summary>
        private void sprEmtDTAA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprEmtDTAA);
        }

        private void sprEmtDTAA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprEmtDTAA);
        }

        private void sprEmtDTAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEmtDTAA;
        }

        private void sprITR2SchdFSI_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // col7 takes the cell value (not its numeric value) of whichever of col5 and col6 is
            // lower. On a tie it takes col6.
            sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value) < Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value), sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value, sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value));
        }

		/// <summary>
		/// Same Advance rule for the sprITRDetails sheet: one new row for each forward move past
		/// the end.
		/// </summary>
		private void sprITRDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView sheet = sprITRDetails_Sheet1;
				sheet.RowCount += 1;
			}
		}

        private void sprIncChargebleIT3_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprIncChargebleIT3);
        }

        private void sprIncChargebleIT3_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprIncChargebleIT3);
        }

        /// <summary>
        /// Reassigning the grid moves five handlers: Advance, MouseDown, Enter, Leave and Change.
        /// </summary>
        internal virtual FpSpread sprOSPTI
        {
            get
            {
                return _sprOSPTI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprOSPTI = sprOSPTI;
                if (withEventsField__sprOSPTI != null)
                {
                    withEventsField__sprOSPTI.Advance -= sprOSPTI_Advance;
                    withEventsField__sprOSPTI.MouseDown -= sprOSPTI_MouseDown;
                    withEventsField__sprOSPTI.Enter -= sprOSPTI_Enter;
                    withEventsField__sprOSPTI.Leave -= sprOSPTI_Leave;
                    withEventsField__sprOSPTI.Change -= sprOSPTI_Change;
                }

                _sprOSPTI = value;
                withEventsField__sprOSPTI = _sprOSPTI;
                if (withEventsField__sprOSPTI != null)
                {
                    withEventsField__sprOSPTI.Advance += sprOSPTI_Advance;
                    withEventsField__sprOSPTI.MouseDown += sprOSPTI_MouseDown;
                    withEventsField__sprOSPTI.Enter += sprOSPTI_Enter;
                    withEventsField__sprOSPTI.Leave += sprOSPTI_Leave;
                    withEventsField__sprOSPTI.Change += sprOSPTI_Change;
                }
            }
        }

        /// <summary>
        /// Reassigning the grid moves three handlers, Change, Advance and MouseDown. MouseDown is
        /// attached through the Control cast.
        /// </summary>
        internal virtual FpSpread sprSch10AA
        {
            get => _sprSch10AA;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler handler = sprSch10AA_Change;
                AdvanceEventHandler handler1 = sprSch10AA_Advance;
                MouseEventHandler handler2 = sprSch10AA_MouseDown;
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Change -= handler;
                    _sprSch10AA.Advance -= handler1;
                    ((System.Windows.Forms.Control)_sprSch10AA).MouseDown -= handler2;
                }

                _sprSch10AA = value;
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Change += handler;
                    _sprSch10AA.Advance += handler1;
                    ((System.Windows.Forms.Control)_sprSch10AA).MouseDown += handler2;
                }
            }
        }

        internal virtual SheetView sprSch10AA_Sheet1
        {
            get => _sprSch10AA_Sheet1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprSch10AA_Sheet1 = value;
        }

	/// <summary>
	/// Same Advance rule. The addition is checked, so a RowCount at int.MaxValue throws instead of
	/// wrapping round.
	/// </summary>
	private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
	{
		if (e.AdvanceNext)
		{
			sprTenantDetails_Sheet1.RowCount = checked(sprTenantDetails_Sheet1.RowCount + 1);
		}
	}
		private void sprUnlisted_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView sheet = sprUnlisted_Sheet1;
				sheet.RowCount += 1;
			}
		}

		/// <summary>
		/// Marks sprUnlisted as the active grid for the print command.
		/// </summary>
		private void sprUnlisted_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprUnlisted;
		}

        /// <summary>
        /// These four 80GGA boxes are written only by spr80GGA_Change in this file and carry no
        /// handlers of their own.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGACash
        {
            get => _txt80GGACash;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txt80GGACash = value;
        }

        internal virtual System.Windows.Forms.TextBox txt80GGADonation
        {
            get => _txt80GGADonation;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txt80GGADonation = value;
        }

        internal virtual System.Windows.Forms.TextBox txt80GGAEligibleDon
        {
            get => _txt80GGAEligibleDon;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txt80GGAEligibleDon = value;
        }

        internal virtual System.Windows.Forms.TextBox txt80GGAOthMode
        {
            get => _txt80GGAOthMode;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txt80GGAOthMode = value;
        }

	/// <summary>
	/// txtESOPDpiit and txtESOPPan are plain wrappers with no handlers attached.
	/// </summary>
	internal virtual TextBox txtESOPDpiit
	{
		get
		{
			return _txtESOPDpiit;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtESOPDpiit = value;
		}
	}

	internal virtual TextBox txtESOPPan
	{
		get
		{
			return _txtESOPPan;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtESOPPan = value;
		}
	}
        internal virtual TextBox txtForm10IEAAckNo2
        {
            get { return _txtForm10IEAAckNo2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtForm10IEAAckNo2 = value; }
        }
        internal virtual TextBox txtForm10IEAAckNo3
        {
            get { return _txtForm10IEAAckNo3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtForm10IEAAckNo3 = value; }
        }

		private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
		{
			// The preventive check-up amount is capped at 5000. The test is >= 5001, so a value
			// such as 5000.5 passes uncapped. Writing the capped text raises that box's own
			// TextChanged, not this handler.
			if (Conversion.Val(this.txtPrevHlthChckUpSlfFam.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
			}
			// The total is built after the cap so the capped check-up figure is what gets summed.
			// Example: premium 22000 plus check-up 7000 is capped to 5000, giving 27000, which is
			// then cut to 25000.
			this.txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(this.txtHealthInsPremSlfFam.Text) + Conversion.Val(this.txtPrevHlthChckUpSlfFam.Text));
			if (Conversion.Val(this.txtSelfAndFamily.Text) >= 25001.0)
			{
				this.txtSelfAndFamily.Text = Conversions.ToString(25000);
			}
		}

		/// <summary>
		/// Same order as the self-and-family handler: the check-up box is capped at 5000 first and
		/// the total is built afterwards.
		/// </summary>
		private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
			}
			// The senior-citizen parents total includes medical expenditure, capped at 50000.
			this.txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(this.txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(this.txtMedicalExpParentsSrCtzn.Text));
			// Example: premium 30000, check-up 6000 capped to 5000, and medical 20000 give 55000,
			// which is cut to 50000.
			if (Conversion.Val(this.txtParentsSeniorCitizen.Text) >= 50001.0)
			{
				this.txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
			}
		}

		private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtPrevHlthChckUpParents.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
			}
			// The parents total uses the same 5000 check-up cap and 25000 ceiling as the
			// self-and-family total.
			this.txtParents.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremParents.Text) + Conversion.Val(this.txtPrevHlthChckUpParents.Text));
			if (Conversion.Val(this.txtParents.Text) >= 25001.0)
			{
				this.txtParents.Text = Conversions.ToString(25000);
			}
		}

		private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
			}
			// The senior-citizen total also adds medical expenditure and has a 50000 ceiling
			// instead of 25000. Blank boxes count as 0 through Val.
			this.txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(this.txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(this.txtMedicalExpSlfFamSrCtzn.Text));
			// Example: premium 40000, check-up 3000 and medical 10000 give 53000, which is cut to
			// 50000. Anything up to 50000 stays as summed.
			if (Conversion.Val(this.txtSelfAndFamilySeniorCitizen.Text) >= 50001.0)
			{
				this.txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
			}
		}

	/// <summary>
	/// Adds the four group totals into the eligible amount, caps it at 100000, then caps it at
	/// gross total income, in that order. Example: 25000 + 50000 + 25000 + 50000 = 150000 becomes
	/// 100000, and with gross total income 80000 it becomes 80000.
	/// </summary>
	private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
	{
		txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
		if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100000.0)
		{
			txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
		}
		// A blank gross total income reads as 0 through Val, so any positive eligible amount is
		// then cut to 0.
		if (Conversion.Val(txtEligibleAmountOfDedn.Text) > Conversion.Val(txtGrossTotalIncome.Text))
		{
			txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text));
		}
	}

        /// <summary>
        /// The donation total boxes are plain wrappers with no handlers attached.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G
        {
            get => _txtTotalCashDonat80G;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTotalCashDonat80G = value;
        }

        internal virtual System.Windows.Forms.TextBox txtTotalDonations
        {
            get => _txtTotalDonations;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTotalDonations = value;
        }

        internal virtual System.Windows.Forms.TextBox txtTotalElgDonation
        {
            get => _txtTotalElgDonation;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTotalElgDonation = value;
        }

        internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G
        {
            get => _txtTotalOthDonat80G;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTotalOthDonat80G = value;
        }

        /// <summary>
        /// Its TextChanged runs txtTotalSch10A_TextChanged. That handler is removed from the old
        /// box and added to the new one when the property is reassigned.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalSch10AA
        {
            get => _txtTotalSch10AA;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTotalSch10A_TextChanged;
                if (_txtTotalSch10AA != null)
                {
                    _txtTotalSch10AA.TextChanged -= handler;
                }

                _txtTotalSch10AA = value;
                if (_txtTotalSch10AA != null)
                {
                    _txtTotalSch10AA.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// This box runs txtWinningFromLotteries_TextChanged rather than a handler of its own.
        /// </summary>
        internal virtual TextBox txtWinningonlinegame
        {
            get
            {
                return _txtWinningonlinegame;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtWinningonlinegame = txtWinningonlinegame;
                if (withEventsField__txtWinningonlinegame != null)
                    withEventsField__txtWinningonlinegame.TextChanged -= txtWinningFromLotteries_TextChanged;
                _txtWinningonlinegame = value;
                withEventsField__txtWinningonlinegame = _txtWinningonlinegame;
                if (withEventsField__txtWinningonlinegame != null)
                    withEventsField__txtWinningonlinegame.TextChanged += txtWinningFromLotteries_TextChanged;
            }
        }


		/// <summary>
		/// Maps the six PL section codes to their labels. The match is exact and case-sensitive.
		/// Any other string, including an empty one, comes back unchanged.
		/// </summary>
		public string GetHeaderText(string Header)
		{
			// Each failed match falls through to the next test, and the else branch of the
			// matching test assigns the label. If no test matches, Header keeps the value passed
			// in.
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
	/// Plain wrapper. AcknowledgementPreview reads Checked to choose between the PDF and the DOCX
	/// output.
	/// </summary>
	internal virtual CheckBox chkPDF
	{
		get
		{
			return _chkPDF;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkPDF = value;
		}
	}
        /// <summary>
        /// The ack box and mskITRUDate both run txtITRUAck_TextChanged, so editing either one
        /// copies both values. These ITR-U setters carry no Synchronized attribute, unlike the
        /// wrappers above.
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
        /// Editing the additional liability reruns txtITRUAddiTaxLia_TextChanged, which recomputes
        /// the net payable.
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
        /// The not-issued, issued and 234F boxes all run txtAggTaxLiaRefundNotIssue_TextChanged,
        /// the first step of the ITR-U tax chain.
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
        /// Auto-property with no handlers. Writing its text does not update the tax due on its own,
        /// so the chain calls txtITRUTax140B_TextChanged directly.
        /// </summary>
        internal virtual TextBox txtITRUNetAmtPayable { get; set; }
        /// <summary>
        /// Editing the tax paid under 140B reruns the tax-due handler.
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

        /// <summary>
        /// Plain auto-property. In this file only txtITRUTax140B_TextChanged writes it, and
        /// AcknowledgementPreview reads it.
        /// </summary>
        internal virtual TextBox txtITRUTaxDue { get; set; }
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

        /// <summary>
        /// Backing field for txtITRUTotIncPartBTI, which AcknowledgementPreview reads for the Ack1b
        /// bookmark.
        /// </summary>
        private TextBox _txtITRUTotIncPartBTI;


        /// <summary>
        /// First step of the tax chain. Both outputs are zeroed, A = not-issued + issued - 234F
        /// sets the additional liability according to the return choice, and the two downstream
        /// handlers are called to refresh net payable and tax due.
        /// </summary>
        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            // Example: not-issued 8000, issued 2000 and 234F 1000 give A = 9000. Blank boxes count
            // as 0.
            double A = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            if (A > 0d)
            {
                // Index 0 takes 25%, 1 takes 50% and 2 takes 60%. Any other index, including -1
                // when nothing is selected, takes 70%. Example: A = 9000 at index 1 gives 4500.
                if (cboITRUTaxReturn.SelectedIndex == 0)
                {
                    // Math.Round with no mode rounds halves to the even number: 0.25 × 10 = 2.5
                    // becomes 2, while 0.25 × 14 = 3.5 becomes 4.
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
                // A zero or negative A gives no additional liability, so a large enough 234F
                // amount cancels the aggregate.
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }

            // Setting txtITRUAddiTaxLia.Text raises its TextChanged whenever the text changes, so
            // net payable may be computed there and again by this call with the same result. The
            // 140B call has to come second because the tax due reads the net payable.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        /// <summary>
        /// Copies the ack number to txtReceiptNo and the ITR-U date to mskRetDate. Both source
        /// boxes run this handler, so the two targets are always refreshed together.
        /// </summary>
        private void txtITRUAck_TextChanged(object sender, EventArgs e)
        {
            txtReceiptNo.Text = txtITRUAck.Text;
            mskRetDate.Text = mskITRUDate.Text;
        }

        /// <summary>
        /// Net payable = not-issued + issued + additional. 234F is not subtracted here, unlike in
        /// A. Example: 8000 + 2000 + 4500 = 14500.
        /// </summary>
        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        /// <summary>
        /// Tax due = net payable - tax paid under 140B, floored at 0. Example: 14500 - 3000 =
        /// 11500, while 20000 paid gives 0, not -5500.
        /// </summary>
        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
            if (Conversion.Val(txtITRUTaxDue.Text) < 0d)
                txtITRUTaxDue.Text = Conversions.ToString(0);
        }

        /// <summary>
        /// Backing fields for the handler-moving properties above. Assigning a field directly would
        /// skip the handler moves.
        /// </summary>
        private System.Windows.Forms.TextBox withEventsField_txtITRUAck;

        private System.Windows.Forms.TextBox withEventsField_txtITRUAddiTaxLia;

        private System.Windows.Forms.TextBox withEventsField_txtITRUAggTaxLiaRefundNotIssue;

        private System.Windows.Forms.TextBox withEventsField_txtITRUTax140B;


        internal virtual ComboBox cboITRUTaxReturn
        {
            get
            {
                return _cboITRUTaxReturn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // SelectedIndexChanged fires for changes made in code too, including setting
                // SelectedIndex or replacing the items, so filling this list from elsewhere runs
                // cboITRUTaxReturn_SelectedIndexChanged while it is held.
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
        /// The ITR-U date box runs txtITRUAck_TextChanged, the same handler as the ack box.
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
        /// The 234F box runs the aggregate handler, so any change here recomputes A and everything
        /// downstream.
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
        /// The issued-refund box also runs the aggregate handler. A change here affects both A and
        /// the net payable sum.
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

        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Changing this choice reruns the aggregate-liability handler so its dependent values
            // are recomputed.
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }

        private System.Windows.Forms.MaskedTextBox withEventsField_mskITRUDate;

        private System.Windows.Forms.TextBox withEventsField_txtITRU234F;

        private System.Windows.Forms.TextBox withEventsField_txtITRUAggTaxLiaRefundIssue;

		
		/// <summary>
		/// Refills the form from the computation: it clears the form, locks the two regime combos,
		/// then loads through FillfromDataBase. An exception goes to ClsError for logging and
		/// reporting, with ProjectData recording and then clearing it around that.
		/// </summary>
		private void PicFillFrmComputation_Click(object sender, EventArgs e)
		{
			try
			{
				this.Cursor = Cursors.WaitCursor;
				ClearForm();
				cboNewTaxRegime.Enabled = false;
				cboOutNewTax.Enabled = false;
				FillfromDataBase();
				this.Cursor = Cursors.Default;
				// The label text and colour change only after a fill that did not throw.
				lblFillFrom.Text = "Filled From Computation";
				lblFillFrom.ForeColor = Color.Violet;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				string strFormName = "frmITR4S - PicFillFrmComputation_Click";
				ClsError.LogError(ref strFormName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
		/// <summary>
		/// Same empty-PAN check as AcknowledgementPreview, then WordITRV_Preview runs under the
		/// wait cursor.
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

        /// <summary>
        /// The 54EC total sums column 3, unlike the 54, 54B, 54D, 54G and 54GA grids, which use
        /// column 4.
        /// </summary>
        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            int row = 0;
            var loopTo = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
            for (row = 0; row <= loopTo; row++)
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[row, 3].Value));
        }

		private void sprCGDeduction54GA_Change(object sender, ChangeEventArgs e)
		{
			// Same running-total scheme as the 54D grid, applied to the 54GA sheet.
			txtTotalDeduction54GA.Text = "";
			// With an empty sheet num is -1, so the loop ends at once and the box stays blank.
			int num = checked(sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1);
			int num2 = 0;
			while (true)
			{
				int num3 = num2;
				int num4 = num;
				if (num3 > num4)
				{
							break;
				}
				txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[num2, 4].Value));
				checked { num2++; }
			}
		}

		private void sprCGDeduction54G_Change(object sender, ChangeEventArgs e)
		{
			// Same running-total scheme as the 54D grid: clear, then add column 4 of every row up
			// to the last non-empty one.
			txtTotalDeduction54G.Text = "";
			int num = checked(sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1);
			int num2 = 0;
			while (true)
			{
				int num3 = num2;
				int num4 = num;
				if (num3 > num4)
				{
							break;
				}
				txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[num2, 4].Value));
				checked { num2++; }
			}
		}

		/// <summary>
		/// Same Advance rule for the deduction grid: one new row for each forward move past the
		/// end.
		/// </summary>
		private void sprDeduction_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
				sprDeduction_Sheet1.RowCount += 1;
		}

        private void sprDeduction_Change(System.Object sender, ChangeEventArgs e)
        {
            // The totals start from 0 and are rebuilt on every change. An empty grid therefore
            // shows 0s rather than stale sums.
            txtTotalDeduction.Text = Conversions.ToString(0);
            txtTotalDeductionAllowable.Text = Conversions.ToString(0);
            txtDeductVIAI.Text = Conversions.ToString(0);
            txtDeductVIAII.Text = Conversions.ToString(0);
            int i = default;
            int loopTo;
            {
                var withBlock = sprDeduction_Sheet1;
                // Only rows up to NonEmptyRowCount are summed. This counts up to the last row that
                // holds data, so blank rows in between still take part and add 0 through Val.
                loopTo = withBlock.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    // The section code is column 0's text, trimmed. sprDeduction_ComboCloseUp
                    // compares the same cell without trimming.
                    string sectionCode = sprDeduction_Sheet1.Cells[i, 0].Text.Trim();
                    // Section codes 80G, 80GGA and 80GGC go to the first subtotal. Every other
                    // code, including a blank one, goes to the second. The comparison is exact and
                    // case-sensitive after trimming.
                    if (sectionCode == "80G" || sectionCode == "80GGA" || sectionCode == "80GGC")
                    {
                        txtDeductVIAI.Text = Conversions.ToString( Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                    }
                    else
                    {
                        txtDeductVIAII.Text = Conversions.ToString( Conversion.Val(txtDeductVIAII.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                    }

                    // Column 1 is summed for the claimed total and column 2 for the allowable
                    // total. The two subtotals above also split column 2, so together they equal
                    // the allowable total.
                    txtTotalDeduction.Text = Conversions.ToString( Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                    txtTotalDeductionAllowable.Text = Conversions.ToString( Conversion.Val(txtTotalDeductionAllowable.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                }
            }
        }
		
		/// <summary>
		/// Sets a hint note on column 1 for the chosen section. For 80DD, 80DDB and 80U it also
		/// calls TPITRMod1.Set80ComboCellTypeText with the sheet by reference and stores the result
		/// back through the property, so the form keeps whatever sheet that call leaves. Any other
		/// section clears the note.
		/// </summary>
		private void sprDeduction_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string strsec = sprDeduction_Sheet1.Cells[e.Row, 0].Text;
			FarPoint.Win.Spread.SheetView sheet;
			
			if (Operators.CompareString(strsec, "80CCG", false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
			}
			else if (Operators.CompareString(strsec, "80DD", false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
				sheet = sprDeduction_Sheet1;
				// Conversions.ToShort throws OverflowException for a row above 32767, so this call
				// applies only to rows that fit in a short.
				TPITRMod1.Set80ComboCellTypeText("80DD", Conversions.ToShort(e.Row), ref sheet);
				sprDeduction_Sheet1 = sheet;
			}
			else if (Operators.CompareString(strsec, "80DDB", false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 60000";
				sheet = sprDeduction_Sheet1;
				TPITRMod1.Set80ComboCellTypeText("80DDB", Conversions.ToShort(e.Row), ref sheet);
				sprDeduction_Sheet1 = sheet;
			}
			else if (Operators.CompareString(strsec, "80CCDEmployeeOrSE", false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
			}
			else if (Operators.CompareString(strsec, "80CCDEmployer", false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employers Contribution";
			}
			else if (Operators.CompareString(strsec, "80U", false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
				sheet = sprDeduction_Sheet1;
				TPITRMod1.Set80ComboCellTypeText("80U", Conversions.ToShort(e.Row), ref sheet);
				sprDeduction_Sheet1 = sheet;
			}
			else
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "";
			}
		}

		private void sprDeduction_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDeduction;
		}

		/// <summary>
		/// Same Advance rule for the exempt-income grid, with a checked addition.
		/// </summary>
		private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprOtherExemptDetails_Sheet1.RowCount = checked(sprOtherExemptDetails_Sheet1.RowCount + 1);
			}
		}

		/// <summary>
		/// Rebuilds the other exempt income total from column 2. The counter is a short and the
		/// cast of the row count is checked, so more than 32768 non-empty rows throws at the cast.
		/// </summary>
		private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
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

        /// <summary>
        /// Recomputes the trading sheet's subtotal rows in column 6, then carries the result into
        /// the profit and loss sheet. Order matters: rows 5 and 16 feed row 17, row 17 feeds row
        /// 19, and rows 19, 26 and 39 feed row 41.
        /// </summary>
        private void sprTrading_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Blank or non-numeric cells count as 0 here, because Val returns 0 for them.
            sprTrading_Sheet1.Cells[5, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value));

            // Row 16 sums rows 8 to 15, and row 17 adds rows 5, 6 and 16. Example: row 5 = 500,
            // row 6 = 100 and row 16 = 400 give row 17 = 1000.
            sprTrading_Sheet1.Cells[16, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value));
            sprTrading_Sheet1.Cells[17, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value));

            // Row 19 adds row 18 to row 17, so row 17 must already be current when this line runs.
            sprTrading_Sheet1.Cells[19, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value));

            // Row 26 sums rows 23 to 25, and row 39 below sums rows 28 to 38. Both are needed by
            // the row 41 line.
            sprTrading_Sheet1.Cells[26, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value));

            sprTrading_Sheet1.Cells[39, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[28, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[29, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[30, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[31, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[32, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[33, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[34, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[35, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[36, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[37, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[38, 6].Value));
            // Row 41 equals row 19 minus rows 20, 21, 26, 39 and 40. Example: 1000 - 100 - 0 - 200
            // - 300 - 50 = 350.
            sprTrading_Sheet1.Cells[41, 6].Text = Convert.ToString(Conversion.Val(sprTrading_Sheet1.Cells[19, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[20, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[21, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[26, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[39, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[40, 6].Value));
            // The trading result is added to row 43 and carried into the first row of the profit
            // and loss sheet. That sheet is then recalculated directly, with null arguments.
            sprPLAccount_Sheet1.Cells[0, 6].Value = Conversion.Val(sprTrading_Sheet1.Cells[41, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[43, 6].Value);
            // sprPLAccount_Change receives null sender and args here. It must not read either one.
            sprPLAccount_Change(null, null);
        }

		/// <summary>
		/// Copies the allowable total into txtDeductionChapVIA as a number. A blank or non-numeric
		/// total becomes "0".
		/// </summary>
		private void txtTotalDeductionAllowable_TextChanged(object sender, EventArgs e)
		{
			txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(txtTotalDeductionAllowable.Text));
		}
    }
}
