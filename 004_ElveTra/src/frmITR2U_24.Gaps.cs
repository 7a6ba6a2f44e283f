/*
 * Provides frmITR2U_24 with its capital-gains totals, JSON generation, import and save handlers,
 * and load routine. It also holds the running totals for the donation, other-source, salary, AMT
 * and tax boxes, the TDS schedule fill, and the control properties and backing fields these use.
 * Load reads tax details, assessee, options and tax regime from the database, then fills the form
 * from a saved JSON file or from the computation; blnLoadFormITR stays raised while it does. Save
 * and generate build file names from TPITRMod1.DBPath, the assessee number and the year, and leave
 * the writing to GenerateJson. Text-box handlers call or trigger one another, so one edit can flow
 * through several totals.
 */
using ElvaTec;
using ElveTra.My;
using ElveTra;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.CSharp;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using MySql.Data;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf.Graphics;
using Syncfusion.Pdf.Interactive;
using Syncfusion.Pdf.Parsing;
using Syncfusion.Pdf;
using System.CodeDom.Compiler;
using System.CodeDom;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.Odbc;
using System.Data.SqlClient;
using System.Data;
using System.Diagnostics.Eventing.Reader;
using System.Diagnostics;
using System.Drawing.Drawing2D;
using System.Drawing.Printing;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Net.Sockets;
using System.Net;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Runtime.Versioning;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography;
using System.Windows.Forms;
using System.Xml.Serialization;
using System;
using mshtml;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon;
using static BriteRex.API21.ITR3U_24MainJson;
using static ElveTra.TPITRMod1;

// Members that the files of frmITR2U_24 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR2U_24
    {

      /// <summary>
      /// Rebuilds the short-term and long-term capital-gains totals from fixed cells of the STCG
      /// and LTCG sheets. When ChkManual is checked, it also posts each group to the set-off grid
      /// by sign: a negative group goes into row 0 as a positive loss, and a positive group goes
      /// into column 2 of its own row.
      /// </summary>
      private void CalculateTotalCG()
      {
         // These nine sums are working values. num5 and num are each reused for a second value
         // later on, so their meaning changes partway through the method.
         double num = 0.0;
         double num2 = 0.0;
         double num3 = 0.0;
         double num4 = 0.0;
         double num5 = 0.0;
         double num6 = 0.0;
         double num7 = 0.0;
         double num8 = 0.0;
         double num9 = 0.0;
         // The checked cast throws OverflowException if the land sheet has more than 32768
         // non-empty columns. With no non-empty columns the bound is -1, and the loop does not run
         // because it starts at column 4.
         short num10 = checked((short)(this.sprSTCGLand_Sheet1.NonEmptyColumnCount - 1));
         for (short i = 4; i <= num10; i = checked((short)unchecked(i + 1)))
         {
            // Row 12 of every land column from column 4 on is added; columns before 4 are skipped.
            // Example: 1000 in column 4 and -300 in column 5 give num5 = 700.
            num5 += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCGLand_Sheet1.Cells[12, (int)i].Value));
         }
         // The displayed STCG total is the land sum plus the listed STCG cells, with row 57
         // subtracted and row 58 added. The manual branch later compares this text with 0.
         this.txtTotalCGSTCG.Text = Conversions.ToString(num5 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[12, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[15, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[30, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[47, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[51, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[52, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[57, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[58, 4].Value)));
         // num5 now grows from the plain land sum into its group total by adding rows 15, 47, 51
         // and 56 and dblSTCGBuyBackShareApp. It has to come after the line above, which needs the
         // plain land sum.
         num5 = num5 + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[15, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[47, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[51, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[56, 4].Value)) + this.dblSTCGBuyBackShareApp;
         // The num6 group reads column 5 of row 10, rows 14 and 54 of column 4, and
         // dblSTCGBuyBackShare20.
         num6 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[14, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[54, 4].Value)) + this.dblSTCGBuyBackShare20;
         // num4 groups rows 10, 13 and 53 of column 4. On the next line num7 groups rows 30 and 55
         // with dblSTCGBuyBackShare30.
         num4 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[10, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[13, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[53, 4].Value));
         num7 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[30, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[55, 4].Value)) + this.dblSTCGBuyBackShare30;
         // Set-off cells are written only in manual mode. Otherwise the set-off grid keeps its
         // contents and only the total boxes change.
         if (this.ChkManual.Checked)
         {
            // Row 0 columns 3 to 7 and column 2 of rows 1 to 5 are blanked first, so no value from
            // an earlier run survives in a group whose sign has changed.
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
            // Example: num4 = -5000 writes 5000 to row 0 column 3 and blanks row 1; num4 = 3000
            // writes 3000 to row 1 column 2. Zero counts as a gain and writes 0.
            if (num4 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(-num4);
               this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(num4);
            }
            if (num6 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(-num6);
               this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(num6);
            }
            if (num7 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(-num7);
               this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(num7);
            }
            if (num5 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(-num5);
               this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(num5);
            }
            // num2 is row 57 alone, the same cell the STCG total subtracts. It gets its own
            // loss/gain pair in column 7 and row 5.
            num2 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprSTCG_Sheet1.Cells[57, 4].Value));
            if (num2 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(-num2);
               this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(num2);
            }
            // A positive row 57 together with an STCG total that reads as 0 clears every
            // short-term set-off cell again. The & operator evaluates both sides.
            if (num2 > 0.0 & Conversion.Val(this.txtTotalCGSTCG.Text) == 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = "";
            }
         }
         // num is reset here and reused for the long-term land sum.
         num = 0.0;
         // The LTCG land loop uses ColumnCount, not NonEmptyColumnCount, so it visits every column
         // from 4 to the last. Empty cells read as 0 through Val.
         short num11 = checked((short)(this.sprLTCGLand_Sheet1.ColumnCount - 1));
         for (short i = 4; i <= num11; i = checked((short)unchecked(i + 1)))
         {
            // Each land column contributes its row 15 here, where the short-term loop read row 12.
            num += Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCGLand_Sheet1.Cells[15, (int)i].Value));
         }
         // The LTCG total adds the land sum and the listed LTCG cells, subtracts row 156 and adds
         // row 157.
         this.txtTotalLTCG.Text = Conversions.ToString(num + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[9, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[23, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[39, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[60, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[72, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[90, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[112, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[122, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[139, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[147, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[150, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[156, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[157, 4].Value)));
         // num3, num9 and num8 are the three long-term groups. num9 starts from the after-23-July
         // box and num8 from the before-23-July box, so those boxes must be current before this
         // method runs.
         num3 = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[40, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[61, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[74, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[91, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[93, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[113, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[123, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[151, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[153, 4].Value)) + this.dblLTCGBuyBackShare10;
         num9 = Conversion.Val(this.txtTotalAfter23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[25, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[41, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[62, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[75, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[92, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[114, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[124, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[141, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[149, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[152, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[154, 4].Value)) + this.dblLTCGBuyBackShare125;
         num8 = Conversion.Val(this.txtTotalBefore23July.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[9, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[24, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[73, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[140, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[148, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[155, 4].Value));
         // The long-term manual branch uses row 0 columns 8 to 11 for losses and column 2 of rows
         // 6 to 9 for gains, after blanking them all.
         if (this.ChkManual.Checked)
         {
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
            this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
            // The sign rule matches the short-term groups. num3 = -2000 puts 2000 in row 0 column
            // 8; num3 = 2000 puts 2000 in row 6 column 2.
            if (num3 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(-num3);
               this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(num3);
            }
            if (num9 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Conversions.ToString(-num9);
               this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Conversions.ToString(num9);
            }
            if (num8 < 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Conversions.ToString(-num8);
               this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Conversions.ToString(num8);
            }
            // num is overwritten with row 156, the cell the LTCG total subtracts.
            num = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprLTCG_Sheet1.Cells[156, 4].Value));
            if (num < 0.0)
            {
               // This pair is written as a number through Value, while the other set-off cells
               // receive text.
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value = (object)-num;
               this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
            }
            else
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value = (object)num;
            }
            // A positive row 156 with an LTCG total that reads as 0 clears all the long-term
            // set-off cells.
            if (num > 0.0 & Conversion.Val(this.txtTotalLTCG.Text) == 0.0)
            {
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = "";
               this.sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = "";
            }
         }
      }

			/// <summary>
			/// Checks the demo-use limit and the license, asks where to save, writes the return
			/// through GenerateJson, and then gathers warnings into one message. Any exception is
			/// logged under a fixed location name and reported.
			/// </summary>
			private void PicGenerateJson_Click(object sender, EventArgs e)
			{
				SaveFileDialog objSaveDialog;
				double dblAddition;
				try
				{
					// if file no 10 then not allowed more instance.
					TPITRMod1.strsql = "Select Revision from DatabaseVersion";
					// The Revision value is used as a generation counter. Once it exceeds 10, no
					// more files are written.
					if (Convert.ToInt32(Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql)))) > 10)
					{
						MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Sample Vendor Services Ltd - 0000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Information);
						return;
					}
					// CheckFreeLicense receives the return code text. A false result ends the
					// handler with no file written.
					if (!Connect.CheckFreeLicense(cboReturnCode.Text))
						return;
					// blnSaveReturn is cleared before the dialog opens.
					blnSaveReturn = false;
					objSaveDialog = new SaveFileDialog();
					// The dialog starts in the folder stored under KeyName XMLFolder in dtOption.
					// That happens only when the option row exists and the folder is present on
					// disk; otherwise the dialog chooses its own starting folder.
					if (TPITRMod1.dtOption.Rows.Count > 0)
					{
						if (TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0)
						{
							if (System.IO.Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
							{
								objSaveDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
							}
						}
					}
					objSaveDialog.Filter = "JSon files (*.json)|*.json|All files (*.*)|*.*";
					objSaveDialog.FilterIndex = 0;
					if (chkERI.Checked)
					{
						// The file name pattern depends on the options: the e-filing intermediary
						// option uses PAN_ITR-2U_year_N_0001, and the other return types add R, T
						// or C after "2U". Apart from the intermediary option, the names read the
						// first row of dtAssesseeInfo, so it must hold the assessee.
						objSaveDialog.FileName = txtPAN.Text + "_ITR-2U_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001";
					}
					else if (cboReturnType.SelectedIndex == 1)
					{
						objSaveDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2UR" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 2)
					{
						objSaveDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2UT" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else if (cboReturnType.SelectedIndex == 3)
					{
						objSaveDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2UC" + Strings.Left(TPITRMod1.strAY, 4);
					}
					else
					{
						objSaveDialog.FileName = Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "2U" + Strings.Left(TPITRMod1.strAY, 4);
					}

					// Cancelling leaves no file written and shows no warnings.
					if (objSaveDialog.ShowDialog() == DialogResult.Cancel)
						return;
					// The chosen path is kept in TPITRMod1.strITRFile, which bwDitLogin_DoWork
					// later passes to the upload as strXMLFile.
					TPITRMod1.strITRFile = objSaveDialog.FileName;
					// An existing file at the chosen path is removed first so GenerateJson writes
					// a fresh file.
					if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
						Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);

					// GenerateJson writes to the name the dialog returned, the same path stored in
					// strITRFile just above.
					GenerateJson(objSaveDialog.FileName);

					// The checks below only collect warnings. The file has already been written
					// whatever they find.
					CheckJsonFileForValidation(1);
					// strValErrors collects each warning. It stays empty when every check passes,
					// and then no message is shown.
					string strValErrors = "";
					dblAddition = 0;
					// Column 1 of each non-empty AL17 row is added into dblAddition, which the
					// Schedule AL check below reads.
					for (short i = 0, loopTo = (short)(sprSchAL17_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
						dblAddition += Conversion.Val(sprSchAL17_Sheet1.Cells[(int)i, 1].Value);
					// Schedule AL is expected when the total income is above 1 crore (10000000).
					// It counts as empty only when the AL total, the AL17 additions and the
					// immovable asset rows are all zero.
					if (Conversion.Val(txtScheduleAL.Text) == 0 & dblAddition == 0 & sprImmovableAsset_Sheet1.NonEmptyRowCount == 0 & Conversion.Val(txtBalanceTotalIncome.Text) > 10000000.0)
					{
						strValErrors = "#. Total Income is greater than 1 cr, but Schedule AL is not Fill." + "\r\n";
					}
					// The interest-date check runs only for an original return with no receipt
					// number and with valid dates in both strVerDate and mskFormDate. It compares
					// months only, so the same month in different years passes.
					if (Information.IsDate(strVerDate) & cboReturnType.Text.StartsWith("O") & Strings.Trim(txtReceiptNo.Text) == "" & Information.IsDate(mskFormDate.Text))
					{
						if (Operators.CompareString(Strings.Format(Conversions.ToDate(strVerDate), "MM"), Strings.Format(Conversions.ToDate(mskFormDate.Text), "MM"), false) != 0)
							strValErrors = strValErrors + "#. Interest Calculated upto '" + strVerDate + "' and Return file on " + mskFormDate.Text + "\r\n";
					}
                    // blnNewTaxRegime is read from NewTaxRegimeInc when the form loads, and it
                    // decides which income threshold the fee check uses.
                    if(blnNewTaxRegime == true)
                    {
                        // The basic exemption limit used for the late-filing fee check is 300000
                        // under the new regime and 250000 under the old one. A return code
                        // starting with "12-" marks filing after the due date.
                        if ((Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-")) & Conversion.Val(txtGrossTotalIncome.Text) > 300000 & Conversion.Val(txtInt234F.Text) == 0)
                            strValErrors = strValErrors + "#. Return Filed after due date and Fee u/s 234F is not paid." + "\r\n";
                    }
                    else
                    {
                        // Example: an original return with a code starting 12-, gross total income
                        // 280000 and no 234F fee is warned under the old regime (above 250000) but
                        // not under the new one (not above 300000).
                        if ((Operators.CompareString(cboReturnType.Text, "Original", false) == 0 & cboReturnCode.Text.StartsWith("12-")) & Conversion.Val(txtGrossTotalIncome.Text) > 250000 & Conversion.Val(txtInt234F.Text) == 0)
                            strValErrors = strValErrors + "#. Return Filed after due date and Fee u/s 234F is not paid." + "\r\n";
                    }
                    

					// Only bank rows whose column 3 reads exactly Yes are checked against other
					// assessees.
					for (short i = 0, loopTo1 = (short)(sprSchBA_Sheet1.NonEmptyRowCount - 1); i <= loopTo1; i++)
					{
						if (Operators.CompareString(sprSchBA_Sheet1.Cells[(int)i, 3].Text, "Yes", false) == 0)
						{
							// Looks up other assessees who hold the same refund account number.
							// Single quotes are doubled so the number can sit inside the SQL
							// literal.
							TPITRMod1.strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" + Strings.Trim(sprSchBA_Sheet1.Cells[(int)i, 2].Text).Replace("'", "''") + "' and AssesseeNo <>" + Conversions.ToString(TPITRMod1.intAssesseeNo) + ")";
							// The lookup result is converted to text. Non-empty text means another
							// assessee holds the account, and that text is quoted in the warning.
							string strTemp = Connect.Getsqlvalue(TPITRMod1.strsql).ToString();
							if (Operators.CompareString(strTemp.ToString(), "", false) != 0)
							{
								// This warning and the capital-gains warnings below end without a
								// line break, so the next warning runs straight on after them.
								strValErrors = strValErrors + "#. Bank A/C entered for Refund Details is also assign to Assessee." + "'" + strTemp.ToString() + "' please check.";
							}
						}
					}
					// The fixed cell pairs compare cost of acquisition with full value of
					// consideration in the capital gains grids. Moving rows in those sheets
					// changes these checks.
					if ((Conversion.Val(sprSTCG_Sheet1.Cells[7, 4].Value) > 0 & Conversion.Val(sprSTCG_Sheet1.Cells[1, 4].Value) == 0))
					{
						strValErrors = strValErrors + "#. In Schedule CG (STCG) SrNo 2, Full Value of Consideration  is zero but Cost of acquisition are entered.";
					}
					if ((Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value) > 0 & Conversion.Val(sprSTCG_Sheet1.Cells[11, 4].Value) == 0))
					{
						strValErrors = strValErrors + "#.In Schedule CG (STCG) SrNo 3, Full Value of Consideration  is zero but Cost of acquisition are entered.";
					}
					// The LTCG land check reads only column 4, the first land column, not every
					// land column the totals walk.
					if ((Conversion.Val(sprLTCGLand_Sheet1.Cells[10, 4].Value) > 0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[4, 4].Value) == 0))
					{
						strValErrors = strValErrors + "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered.";
					}
					// Rows 6 against 1 and rows 16 against 11 of the LTCG sheet produce the same
					// text as the land check, so the message does not say which pair failed.
					if ((Conversion.Val(sprLTCG_Sheet1.Cells[6, 4].Value) > 0 & Conversion.Val(sprLTCG_Sheet1.Cells[1, 4].Value) == 0))
					{
						strValErrors = strValErrors + "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered.";
					}
					if ((Conversion.Val(sprLTCG_Sheet1.Cells[16, 4].Value) > 0 & Conversion.Val(sprLTCG_Sheet1.Cells[11, 4].Value) == 0))
					{
						strValErrors = strValErrors + "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered.";
					}
					// The salary warning fires only when the chargeable salary from Schedule TDS1
					// is positive and larger than the gross salary box.
					if (Conversion.Val(txtTotalGrossSalary.Text) < Conversion.Val(txtIncChargableSal.Text) & Conversion.Val(txtIncChargableSal.Text) > 0)
					{
						strValErrors = strValErrors + "Amount of salary disclosed in Schedule S(Salary Details) (" + txtTotalGrossSalary.Text + ") is less than Salary reported in Schedule TDS1. (" + Conversion.Val(txtIncChargableSal.Text).ToString() + ") . " + "Note : If you have imported TDS from 26AS then in 26AS it is the Amount Paid and Not the Income Chargeable under head salary for this user are requested to give Income Chargeable under the head Salary as per Form 16 received from employer in Schedule TDS1 - TDS On Salary (Form 16 Details).";
					}
					// A return code starting with 12 together with cboNewTaxRegime reading No adds
					// the old-regime warning. This test uses StartsWith("12"), while the 234F test
					// uses "12-".
					if (cboReturnCode.Text.StartsWith("12") & Operators.CompareString(cboNewTaxRegime.Text, "No", false) == 0)
					{
						strValErrors = strValErrors + "#.Old Tax Regime not applicable if Return filing after due date.";
					}
					// All collected warnings go out in a single ShowErrorMessage call.
					if (Operators.CompareString(strValErrors, "", false) != 0)
					{
						TPITRMod1.ShowErrorMessage(strValErrors);
					}
				}
				catch (Exception ex)
				{
					// The location string is passed by reference to LogError, so it has to be a
					// local variable.
					ProjectData.SetProjectError(ex);
					Exception ex1 = ex;
					string argstrFormName = "frmITR2 - PicGenerateXML_Click";
					ClsError.LogError(ref argstrFormName);
					ClsError.ReportErrors();
					ProjectData.ClearProjectError();
				}
			}

			/// <summary>
			/// Lets the user pick a .Json file, clears the form, loads the file through
			/// ImportFromJson, and marks the form as filled from JSON.
			/// </summary>
			private void PicImportXML_Click(object sender, EventArgs e)
			{
				try
				{
					var objOpenDialog = new OpenFileDialog();
					// DefaultExt and the filter both use .Json, so the dialog lists only files
					// with that extension.
					objOpenDialog.DefaultExt = ".Json";
					objOpenDialog.Filter = "Json File (*.Json)|*.Json";
					if (objOpenDialog.ShowDialog() == DialogResult.Cancel)
						return;
					// Clears before import so fields that are absent from the JSON are not left
					// holding old values.
					ClearForm();
					ImportFromJson(objOpenDialog.FileName);
					// The label is set only after ImportFromJson returns. If ImportFromJson
					// throws, the catch logs the error, the label keeps its old text, and the form
					// has already been cleared.
					lblFillFrom.Text = "Filled From Json File";
					lblFillFrom.ForeColor = Color.Blue;
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					Exception ex1 = ex;
					string argstrFormName = "frmITR3 - PicImportXML_Click";
					ClsError.LogError(ref argstrFormName);
					ClsError.ReportErrors();
					ProjectData.ClearProjectError();
				}
			}


    private void PicSave_Click(object sender, EventArgs e)
    {
        try
        {
            // blnSaveReturn is set here and is not cleared anywhere in this method.
            blnSaveReturn = true;

            // Without a shared folder the save stops before any path is built.
            if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
            {
                Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
                return;
            }

            string fpath;
            string FName;

            // Example: strITRName ITR-2, assessee 12 and year text Y give DBPath\ITR\ITR-2 12 Y
            // for an original return and a name ending YR for a revised one. strITRName is set in
            // frmITR2_Load, so the load must have run first.
            if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
            {
                FName = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            }
            else
            if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
            {
                FName = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            }
            else
            if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
            {
                FName = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            }
            else
            {
                FName = TPITRMod1.DBPath + "\\ITR\\" + strITRName + " " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            }
            // The ITR folder is created on first use.
            fpath = TPITRMod1.DBPath + "\\ITR";
            if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(fpath))
            {
                Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(fpath);
            }

            // An existing file with the same name is deleted so GenerateJson writes a new file.
            if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(FName))
            {
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(FName);
            }
            // A false result from GenerateJson shows an error message with empty text, yet the
            // database copy and the Form Saved label still follow.
            if (!GenerateJson(FName))
            {
                TPITRMod1.ShowErrorMessage("");
            }
            // With blnSaveinDB set, the saved file is also passed to clsSaveXMLtoDB under the kind
            // ITR2, the same kind frmITR2_Load asks OpenDBfiles for.
            if (TPITRMod1.blnSaveinDB)
            {
                var objSaveXMLtoDB = new clsSaveXMLtoDB();
                objSaveXMLtoDB.savefilestoDB("ITR2", FName);
            }
            lblFillFrom.Text = "Form Saved";
            lblFillFrom.ForeColor = Color.Red;
        }
        catch (Exception ex)
        {
            ProjectData.SetProjectError(ex);
            string cap = "frmITR3 - PicSave_Click";
            ClsError.LogError(ref cap);
            ClsError.ReportErrors();
            ProjectData.ClearProjectError();
        }
    }

    /// <summary>
    /// The tab page properties are plain stores. Their setters are marked Synchronized, which locks
    /// on the form instance while assigning.
    /// </summary>
    internal virtual TabPage TabPage1
    {
        [CompilerGenerated]
        get
        {
            return _TabPage1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _TabPage1 = value;
        }
    }

    internal virtual TabPage TabPage15
    {
        [CompilerGenerated]
        get
        {
            return _TabPage15;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _TabPage15 = value;
        }
    }

        /// <summary>
        /// Same plain store as the tab pages above; no handlers move with the control.
        /// </summary>
        internal virtual TabPage TabPage21
        {
            get
            {
                return _TabPage21;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage21 = value;
            }
        }

        internal virtual TabPage TabPage22
        {
            get
            {
                return _TabPage22;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage22 = value;
            }
        }

		/// <summary>
		/// Hides the LTCG buyer group box and changes none of its data.
		/// </summary>
		private void btnCGBuyer_Click(object sender, EventArgs e)
		{
			grbLTCGBuyer.Visible = false;
		}
		
		private void btnSaveToComputation_Click(object sender, EventArgs e)
		{
			
			// During import the data is saved without asking and without a success message. An
			// interactive save asks first, because saving replaces the incomes and tax details
			// already in the computation.
			if (TPITRMod1.blnImportITR)
			{

                // Both paths call SaveToDataBase with the same argument "2". They differ only in
                // the confirmation beforehand and the success box afterwards.
                clsSaveData objSaveData = new clsSaveData();
				objSaveData.SaveToDataBase("2");
				
			}
			else if (System.Windows.Forms.MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.Yes)
			{
				clsSaveData objSaveData = new clsSaveData();
				objSaveData.SaveToDataBase("2");
				
				// The success box appears only on the interactive path; during import nothing is
				// shown.
				Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly, null);
			}
		}

    /// <summary>
    /// cboCountry is a plain store that attaches no handlers.
    /// </summary>
    internal virtual ComboBox cboCountry
    {
        [CompilerGenerated]
        get
        {
            return _cboCountry;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _cboCountry = value;
        }
    }

    internal virtual ComboBox cboResStatus
    {
        [CompilerGenerated]
        get
        {
            return _cboResStatus;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            // The delegate is built once, removed from the old combo and added to the new one.
            // Reassigning the control therefore leaves one subscription from this setter.
            EventHandler value2 = cboResStatus_SelectedIndexChanged;
            ComboBox comboBox = _cboResStatus;
            if (comboBox != null)
            {
                comboBox.SelectedIndexChanged -= value2;
            }

            _cboResStatus = value;
            comboBox = _cboResStatus;
            if (comboBox != null)
            {
                comboBox.SelectedIndexChanged += value2;
            }
        }
    }

    /// <summary>
    /// cboReturnCode carries no handlers. Its text is set during load and read by the JSON
    /// warnings.
    /// </summary>
    internal virtual ComboBox cboReturnCode
    {
        [CompilerGenerated]
        get
        {
            return _cboReturnCode;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _cboReturnCode = value;
        }
    }

    internal virtual ComboBox cboStatus
    {
        [CompilerGenerated]
        get
        {
            return _cboStatus;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            // cboStatus carries one handler, cboStatus_SelectedIndexChanged, moved between
            // controls in the same way.
            EventHandler value2 = cboStatus_SelectedIndexChanged;
            ComboBox comboBox = _cboStatus;
            if (comboBox != null)
            {
                comboBox.SelectedIndexChanged -= value2;
            }

            _cboStatus = value;
            comboBox = _cboStatus;
            if (comboBox != null)
            {
                comboBox.SelectedIndexChanged += value2;
            }
        }
    }


        /// <summary>
        /// Sets up the form on load. It disables the regime combos, fills the drop-down lists and
        /// reads the assessee's data, then fills the form from a saved JSON return or from the
        /// computation. blnLoadFormITR stays true from the start until the data is in, and it is
        /// cleared before the hints and title are set.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        void frmITR2_Load(object sender, EventArgs e)
        {
            // Both regime combos are locked here; the regime itself is read from the database
            // further down.
            cboNewTaxRegime.Enabled = false;
            cboOutNewTax.Enabled = false;
            // The form opens inside the main MDI window, maximised.
            MdiParent = ElveTra.My.MyProject.Forms.frmMain;
            WindowState = FormWindowState.Maximized;
            // The load flag is raised before any of the combos below are set.
            blnLoadFormITR = true;

            // The return code starts at 21-139(8A).
            cboReturnCode.Text = "21-139(8A)";
            TPITRMod1.AddExemptIteminList();
            cboCivilCode.SelectedIndex = 1;
            // strAssessmentYear keeps the first four characters of strAY.
            strAssessmentYear = Microsoft.VisualBasic.Strings.Mid(TPITRMod1.strAY, 1, 4);
            // Index 0 selects the first return type in the list.
            cboReturnType.SelectedIndex = 0;

            // populate drop down with State list
            cboState.Items.AddRange(TPITRMod1.arrStateList);

            // populate employer category list in sprSalary
            FarPoint.Win.Spread.CellType.ComboBoxCellType com1;
            // FillEmployerCategory takes the sheet by reference, so the sheet is copied to a local
            // and written back afterwards; column 13 receives the employer categories.
            FarPoint.Win.Spread.SheetView argSheet = sprSalary_Sheet1;
            clsITRItems.FillEmployerCategory(ref argSheet, 13);
            sprSalary_Sheet1 = argSheet;

            // populate state list in sprSalary
            com1 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            com1.Items = TPITRMod1.arrStateList;
            com1.MaxDrop = 10;
            com1.ListOffset = 0;
            com1.ListWidth = 0;
            // Editable lets the user type a value that is not in the list.
            com1.Editable = true;
            sprSalary_Sheet1.Columns[16].CellType = com1;
            spr80GA_Sheet1.Columns[3].CellType = com1;
            spr80GB_Sheet1.Columns[3].CellType = com1;
            spr80GC_Sheet1.Columns[3].CellType = com1;
            spr80GD_Sheet1.Columns[3].CellType = com1;
            spr80GGA_Sheet1.Columns[4].CellType = com1;
            sprImmovableAsset_Sheet1.Columns[6].CellType = com1;
            // House property takes the state list on row 2 rather than on a column; further down
            // it takes the country list on row 20.
            sprHouseProperty_Sheet1.Rows[2].CellType = com1;
            sprLTCGBuyer_Sheet1.Columns[8].CellType = com1;
            sprSTCGBuyer_Sheet1.Columns[8].CellType = com1;


            // populate country list in sprITR2SchdFSI,TR,FAA,FAB,FAC,FAD,FAE,FAF,FAG
            FarPoint.Win.Spread.CellType.ComboBoxCellType com2;
            // com2 holds the country list and is likewise shared by every grid it is assigned to.
            com2 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            com2.Items = TPITRMod1.arrCountryList;
            com2.MaxDrop = 10;
            com2.ListOffset = 0;
            com2.ListWidth = 0;
            com2.Editable = true;
            sprITR2SchdFSI_Sheet1.Columns[0].CellType = com2;
            sprITR2SchdTR_Sheet1.Columns[0].CellType = com2;

            sprSchITR2FAA_Sheet1.Columns[0].CellType = com2;
            sprSchITR2FA2_Sheet1.Columns[0].CellType = com2;
            sprSchITR2FA3_Sheet1.Columns[0].CellType = com2;
            sprSchITR2FA4_Sheet1.Columns[0].CellType = com2;

            sprITR2SchFAB_Sheet1.Columns[0].CellType = com2;
            sprITR2SchFAC_Sheet1.Columns[0].CellType = com2;
            sprITR2SchFAD_Sheet1.Columns[0].CellType = com2;
            sprITR2SchFAF_Sheet1.Columns[0].CellType = com2;
            sprITR2SchFAG_Sheet1.Columns[0].CellType = com2;

            sprITR2SchFAE_Sheet1.Columns[10].CellType = com2;
            sprSTCG2_Sheet1.Columns[2].CellType = com2;
            sprDeduct8_Sheet1.Columns[2].CellType = com2;
            sprOS2_Sheet1.Columns[2].CellType = com2;
            sprImmovableAsset_Sheet1.Columns[7].CellType = com2;
            sprBankForeign_Sheet1.Columns[3].CellType = com2;
            sprHouseProperty_Sheet1.Rows[20].CellType = com2;
            sprEmtDTAA_Sheet1.Columns[2].CellType = com2;

            // The non-resident jurisdiction combo gets the same country array.
            cboNonResJuri.Items.AddRange(TPITRMod1.arrCountryList);

            FarPoint.Win.Spread.CellType.ComboBoxCellType com66;
            // The 89A grid uses its own list, clsITRItems.arr89ACountryList, with the default
            // combo settings.
            com66 = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            com66.Items = clsITRItems.arr89ACountryList;
            sprOS89A_Sheet1.Columns[0].CellType = com66;

            // populate assessment years list
            argSheet = sprBfCfLosses_Sheet1;
            TPITRMod1.PopulateAYInBFLosses(ref argSheet);
            sprBfCfLosses_Sheet1 = argSheet;

            // Panel1 goes through TextBackColor by reference as a Control and is cast back to
            // Panel afterwards.
            Control argPanel = Panel1;
            TPITRMod1.TextBackColor(ref argPanel);
            Panel1 = (Panel)argPanel;
            // DoEvents lets pending window messages run before the database reads begin.
            Application.DoEvents();

            // Tax details for the current assessee and year are loaded into dtTaxDetails.
            TPITRMod1.strsql = "select * from TaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtTaxDetails = Connect.GetTable(TPITRMod1.strsql);

            // for getting IT password
            TPITRMod1.strsql = "select * from AssesseeInfo where AssesseeNo=" + TPITRMod1.intAssesseeNo ?? "";
            // dtAssesseeInfo supplies the assessee name for file names in PicGenerateJson_Click
            // and the e-filing password further down. Both read its first row.
            dtAssesseeInfo = Connect.GetTable(TPITRMod1.strsql);

            TPITRMod1.strsql = "Select * from ITOptions";
            // dtOption replaces the shared options table in TPITRMod1, which the JSON dialog and
            // the DonotOpenAck check both read.
            TPITRMod1.dtOption = Connect.GetTable(TPITRMod1.strsql);

            TPITRMod1.strsql = "Select TaxRegimeApp from NewTaxRegimeInc where " + " AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            // Only the exact text NewRegime turns blnNewTaxRegime on. Any other value, including
            // no row at all, leaves the old regime.
            if (Connect.Getsqlvalue(TPITRMod1.strsql).ToString() == "NewRegime")
            {
                blnNewTaxRegime = true;
            }
            else
            {
                blnNewTaxRegime = false;
            }

            // The shared folder path is fetched before any path below uses DBPath.
            TPITRMod1.GetSharedFolderPath();

            strITRName = "ITR-2";
            // The default saved file is DBPath\ITR\ITR-2 followed by the assessee number and year
            // with no suffix, the same name PicSave_Click uses for an original return.
            streReturnFile = TPITRMod1.DBPath + @"\ITR\" + strITRName + " " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY;
            // FillITRDetails is called with an empty argument, and then the form is cleared before
            // any return data is loaded.
            FillITRDetails("");
            ClearForm();
            // In import mode the form takes the first .json file in the ImportXML folder under the
            // startup path, imports it, saves it to the computation, and ends the application. An
            // empty folder makes First throw InvalidOperationException.
            if (TPITRMod1.blnImportITR)
            {
                string sFile;
                System.IO.DirectoryInfo dir = new System.IO.DirectoryInfo(Application.StartupPath + "\\ImportXML");
                System.IO.FileInfo Findfile = dir.GetFiles("*.json").First<System.IO.FileInfo>();
                sFile = Findfile.FullName;
                // The load flag is raised again just before importing.
                blnLoadFormITR = true;
                ImportFromJson(sFile);
                // Because blnImportITR is set, btnSaveToComputation_Click saves without asking.
                btnSaveToComputation_Click(null, null);
                ProjectData.EndApp();
            }
            // Original is set while the load flag is still raised.
            cboReturnType.Text = "Original";
            clsSaveXMLtoDB objsaveXML;
            // With blnSaveinDB set, a return stored in the database replaces the default path when
            // OpenDBfiles reports a file.
            if (TPITRMod1.blnSaveinDB)
            {
                objsaveXML = new clsSaveXMLtoDB();
                objsaveXML.OpenDBfiles("ITR2", ".Json");
                if (objsaveXML.isfileAvailable == true)
                {
                    streReturnFile = objsaveXML.sFilePath;
                }
            }
            // Dir with FileAttribute.Normal returns an empty string when the file is absent.
            // Otherwise the saved JSON fills the form and the label turns red.
            if (Microsoft.VisualBasic.FileSystem.Dir(streReturnFile, Microsoft.VisualBasic.FileAttribute.Normal) != "")
            {
                ImportFromJson(streReturnFile);
                lblFillFrom.Text = "Filled from Saved Data";
                lblFillFrom.ForeColor = Color.Red;
            }
            else
            {
                lblFillFrom.Text = "Filled from Computation";
                lblFillFrom.ForeColor = Color.Blue;
                // Without a saved file, the data comes from FillFromDataBase_Bank_Sal_HP_OS and
                // each tab page goes through TextBackColor.
                FillFromDataBase_Bank_Sal_HP_OS();
                foreach (Control ctrls in TabControl1.TabPages)
                {
                    Control argctrls = ctrls;
                    TPITRMod1.TextBackColor(ref argctrls);
                }
                // cboReturnType_SelectedIndexChanged is attached here, and only on the path where
                // no saved file was found.
                cboReturnType.SelectedIndexChanged += new EventHandler(cboReturnType_SelectedIndexChanged);
            }
            // The flag is lowered before the hints and the window title are set.
            blnLoadFormITR = false;

            // add hint for controls ***********

            sprSalary.Tag = " Details of Income from salary";
            // Each grid's Tag holds its hint text.
            sprHouseProperty.Tag = " Details of Income from House Property";
            sprOSOther.Tag = " Others, Gross (excluding income from owning race horses)Mention the source";
            sprOS2.Tag = "FOR NON-RESIDENTS- Income chargeable to be taxed under DTAA";
            spr80GA.Tag = "Donations entitled for 100% deduction without qualifying limit";
            spr80GB.Tag = "Donation entitled for 50% deduction without qualifying limit";
            spr80GC.Tag = "Donations entitled for 100% deduction subject to qualifying limit";
            spr80GD.Tag = "Donations entitled for 50% deduction subject to qualifying limit";
            sprIncChargebleIT3.Tag = "Income chargeable to tax at special rates";
            sprAdvanceTax.Tag = "Details of Advance Tax and Self Assessment Tax Payments of Income-tax";
            sprTDS16.Tag = "Details of Tax Deducted at Source from Salary [ As per Form 16 issued by Employer(s)]";
            sprTDS16A.Tag = "Details of Tax Deducted at Source on Income [ As per Form 16A issued by Deductor(s)]";
            sprTDS26QB.Tag = "Sch TDS3 Details of Tax Deducted at source (TDS) on sale of Immovable Property u/s 194IA (For Seller of property)(Form 26QB)";
            sprITR2SchdTR.Tag = "Summary of tax relief claimed for taxes paid outside India";
            sprSchBA.Tag = "Other Bank Account Details  (Other Than Above)";
            sprMinorIncome.Tag = " Income of specified persons (spouse, minor, child etc) including in income of the assessee";
            sprITR2SchdFSI.Tag = " Details of Income form outside India and tax relief";
            sprSchITR2FAA.Tag = " Details of Foreign Bank Accounts";
            sprITR2SchFAB.Tag = "Details of Financial Interest in any Entity";
            sprITR2SchFAC.Tag = "Details of Immovable Property";
            sprITR2SchFAD.Tag = "Details of any other Asset in the nature of Investment";
            sprITR2SchFAE.Tag = "Details of account(s) in which you have signing authority and which has not been included in A to D above.";
            sprITR2SchFAF.Tag = "Details of trusts, created under the laws of a country outside India, in which you are a trustee, beneficiary or settlor";
            sprITR2SchFAG.Tag = "Details of  any other income derived from any source";
            sprITR2CoOwnerProp.Tag = "Property wise Detail of Co-Owner";
            sprTenantDetails.Tag = "Property wise Detail of Tenant";
            sprSTCG1.Tag = "Amount deemed to be short term capital gains under sections 54B";
            sprSTCG2.Tag = "FOR NON-RESIDENTS- STCG included in A1-A6 but not chargeable to tax in India as per DTAA";
            sprDeduct7.Tag = "Amount deemed to be LTCG u/s 54/54B/54EC/54F/54GB/115F";
            sprDeduct8.Tag = "FOR NON-RESIDENTS- LTCG included in B1- B8 but not chargeable to tax in India as per DTAA";
            sprTCS.Tag = "Details of Tax Collected at Source (TCS) [As per Form 27D issued by the Collector(s)]";
            sprPTI.Tag = "Pass Through Income details from business trust or investment fund as per section 115UA, 115UB";

            string majorVersion, minorVersion, BuildVersion;
            string strVersion;
            // The version in the title is built as Major.Minor.Revision; the Build number is not
            // used.
            majorVersion = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major.ToString();
            minorVersion = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor.ToString();
            BuildVersion = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Revision.ToString();
            strVersion = majorVersion.ToString() + "." + minorVersion + "." + BuildVersion;

            // The main window title joins the year text, the full name from the three name boxes,
            // and the version.
            ElveTra.My.MyProject.Forms.frmMain.Text = "GalreRen IT " + TPITRMod1.strAY + " " + Microsoft.VisualBasic.Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text) + " " + strVersion.ToString();
            // The e-filing password is taken from the first assessee row only when none is set
            // yet.
            if (string.IsNullOrEmpty(strefilingPwd) && dtAssesseeInfo.Rows.Count > 0)
            {
                DataRow dr1 = dtAssesseeInfo.Rows[0];
                strefilingPwd = dr1["eFilePwd"].ToString();
            }
            // Acknowledgements are read from both ReturnInfo25 and ReturnInfo. UNION drops rows
            // that are identical in all three columns.
            TPITRMod1.strsql = "SELECT AckNo, FilledOn, Type FROM ReturnInfo25 WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo + " AND AY='" + TPITRMod1.strAY + "'" + " UNION SELECT AckNo, FilledOn, Type FROM ReturnInfo WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo + " AND AY='" + TPITRMod1.strAY + "'";
            dt1 = new System.Data.DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            int i;
            for (i = 0; i <= dt1.Rows.Count - 1; i++)
            {
                // Type is trimmed and stripped of carriage returns before it is compared with
                // Original. When several rows match, the last one in table order wins.
                if (Microsoft.VisualBasic.Strings.Trim(dt1.Rows[i]["Type"].ToString().Replace("\r", "")) == "Original")
                {
                    strAckNo = dt1.Rows[i]["AckNo"].ToString();
                    strAckDate = dt1.Rows[i]["FilledOn"].ToString();
                }
            }
            dt1.Dispose();
            if (TPITRMod1.dtOption.Rows.Count > 0)
            {
                // blnNonAck turns on only when the DonotOpenAck value is exactly True.
                if (TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'").Length > 0)
                {
                    if (TPITRMod1.dtOption.Select("KeyName = 'DonotOpenAck'")[0]["KeyValue"].ToString() == "True")
                    {
                        blnNonAck = true;
                    }
                }
            }
            // The form date is set to today in dd/MM/yyyy form on every load.
            mskFormDate.Text = System.DateTime.Now.Date.ToString("dd/MM/yyyy");
        }

    /// <summary>
    /// Group boxes, labels and masked boxes here are plain stores with no handlers.
    /// </summary>
    internal virtual GroupBox grbCoOwnProperty
    {
        [CompilerGenerated]
        get
        {
            return _grbCoOwnProperty;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _grbCoOwnProperty = value;
        }
    }

        internal virtual GroupBox grbITRDetails
        {
            get
            {
                return _grbITRDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbITRDetails = value;
            }
        }

        internal virtual GroupBox grbSal172
        {
            get
            {
                return _grbSal172;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbSal172 = value;
            }
        }

        internal virtual GroupBox grbSal173
        {
            get
            {
                return _grbSal173;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbSal173 = value;
            }
        }

    /// <summary>
    /// lblFillFrom shows where the current data came from; load, import and save all set its text
    /// and colour.
    /// </summary>
    internal virtual Label lblFillFrom
    {
        [CompilerGenerated]
        get
        {
            return _lblFillFrom;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _lblFillFrom = value;
        }
    }

    internal virtual MaskedTextBox mskDOB
    {
        [CompilerGenerated]
        get
        {
            return _mskDOB;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _mskDOB = value;
        }
    }

    internal virtual TextBox mskReprPAN
    {
        [CompilerGenerated]
        get
        {
            return _mskReprPAN;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _mskReprPAN = value;
        }
    }

        internal virtual Panel pnlLTCG1
        {
            get
            {
                return _pnlLTCG1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG1 = value;
            }
        }
		
		/// <summary>
		/// Rebuilds the four 80GA totals from columns 7 to 10 of every non-empty row. Each total is
		/// reset to 0 and then summed inside its own text box.
		/// </summary>
		private void spr80GA_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationA.Text = Conversions.ToString(0);
			txtELgAmtDonationA.Text = Conversions.ToString(0);
			txtCashDonationA.Text = Conversions.ToString(0);
			txtOthDonationA.Text = Conversions.ToString(0);
			for (short intRow = 0; intRow <= ((short) (spr80GA_Sheet1.NonEmptyRowCount - 1)); intRow++)
			{
				// Operators.AddObject adds the raw cell value to a Double, so these totals are not
				// passed through Val per cell the way the other grids are; an empty cell's value
				// goes into the sum as it stands.
				txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[intRow, 7].Value));
				txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[intRow, 8].Value));
				txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[intRow, 9].Value));
				txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[intRow, 10].Value));
			}
        }
		
		/// <summary>
		/// TempValue only carries each cell value into Val; nothing reads it afterwards.
		/// </summary>
		private void spr80GA_EditChange(object sender, EditorNotifyEventArgs e)
		{
			object TempValue;
			// Column 9 is cash (7) plus other mode (8) for the row being edited. This feeds the
			// column 9 total that the Change handler adds up.
			spr80GA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(TempValue=spr80GA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(TempValue=spr80GA_Sheet1.Cells[e.Row, 8].Value);
		}
		
		/// <summary>
		/// Builds the same four totals for the 80GB grid from columns 7 to 10, using an int
		/// counter.
		/// </summary>
		private void spr80GB_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationB.Text = Conversions.ToString(0);
			txtELgAmtDonationB.Text = Conversions.ToString(0);
			txtCashDonationB.Text = Conversions.ToString(0);
			txtOthDonationB.Text = Conversions.ToString(0);
			for (int intRow = 0; intRow <= (spr80GB_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[intRow, 7].Value));
				txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[intRow, 8].Value));
				txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[intRow, 9].Value));
				txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[intRow, 10].Value));
			}
        }
		
		/// <summary>
		/// Keeps column 9 of the edited 80GB row equal to column 7 plus column 8. Example: 2000 in
		/// cash and 3000 by other mode give 5000.
		/// </summary>
		private void spr80GB_EditChange(object sender, EditorNotifyEventArgs e)
		{
			object TempValue;
			spr80GB_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(TempValue=spr80GB_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(TempValue=spr80GB_Sheet1.Cells[e.Row, 8].Value);
		}
		
		/// <summary>
		/// Builds the 80GC totals the same way as for 80GA and 80GB.
		/// </summary>
		private void spr80GC_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationC.Text = Conversions.ToString(0);
			txtELgAmtDonationC.Text = Conversions.ToString(0);
			txtCashDonationC.Text = Conversions.ToString(0);
			txtOthDonationC.Text = Conversions.ToString(0);
			for (int intRow = 0; intRow <= (spr80GC_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[intRow, 7].Value));
				txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[intRow, 8].Value));
				txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[intRow, 9].Value));
				txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[intRow, 10].Value));
			}
        }
		
		/// <summary>
		/// Column 9 of the edited 80GC row is recomputed from columns 7 and 8 on each edit.
		/// </summary>
		private void spr80GC_EditChange(object sender, EditorNotifyEventArgs e)
		{
			object TempValue;
			spr80GC_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(TempValue=spr80GC_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(TempValue=spr80GC_Sheet1.Cells[e.Row, 8].Value);
		}
		
		/// <summary>
		/// Builds the 80GD totals; the cash box here is txtCashDonationd.
		/// </summary>
		private void spr80GD_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationD.Text = Conversions.ToString(0);
			txtELgAmtDonationD.Text = Conversions.ToString(0);
			txtCashDonationd.Text = Conversions.ToString(0);
			txtOthDonationD.Text = Conversions.ToString(0);
			for (int intRow = 0; intRow <= (spr80GD_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[intRow, 7].Value));
				txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[intRow, 8].Value));
				txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[intRow, 9].Value));
				txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[intRow, 10].Value));
			}
        }
		
		/// <summary>
		/// Column 9 follows columns 7 and 8 for the edited 80GD row.
		/// </summary>
		private void spr80GD_EditChange(object sender, EditorNotifyEventArgs e)
		{
			object TempValue;
			spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(TempValue=spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(TempValue=spr80GD_Sheet1.Cells[e.Row, 8].Value);
		}
		
		private void spr80GGA_Advance(object sender, AdvanceEventArgs e)
		{
			// The grid gains a row only when moving forward past the end, so the user can keep
			// entering rows without a fixed limit.
			if (e.AdvanceNext)
			{
				spr80GGA_Sheet1.RowCount++;
			}
		}
		
		/// <summary>
		/// Unlike the 80G grids, this handler passes each cell through Val, so an empty or text
		/// cell adds 0.
		/// </summary>
		private void spr80GGA_Change(object sender, ChangeEventArgs e)
		{
			object TempValue;
			
			// All four boxes are set to 0 first because each sum is built inside its own box.
			txt80GGACash.Text = Conversions.ToString(0);
			txt80GGADonation.Text = Conversions.ToString(0);
			txt80GGAEligibleDon.Text = Conversions.ToString(0);
			txt80GGAOthMode.Text = Conversions.ToString(0);
			for (short intRow = 0; intRow <= ((short) (spr80GGA_Sheet1.NonEmptyRowCount - 1)); intRow++)
			{
				txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(TempValue = spr80GGA_Sheet1.Cells[intRow, 7].Value));
				txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(TempValue = spr80GGA_Sheet1.Cells[intRow, 8].Value));
				txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(TempValue = spr80GGA_Sheet1.Cells[intRow, 9].Value));
				txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(TempValue = spr80GGA_Sheet1.Cells[intRow, 10].Value));
			}
        }

        /// <summary>
        /// sprCG112A moves five handlers, including EditChange and ComboSelChange, from the old
        /// grid to the new one.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
        {
            get
            {
                return _sprCG112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprCG112A_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprCG112A_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = sprCG112A_EditChange;
                MouseEventHandler value5 = sprCG112A_MouseDown;
                FarPoint.Win.Spread.EditorNotifyEventHandler value6 = sprCG112A_ComboSelChange;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprCG112A;
                if (fpSpread != null)
                {
                    // MouseDown is reached through a cast to Control, so the subscription is on
                    // the Windows Forms event.
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.EditChange -= value4;
                    ((Control)fpSpread).MouseDown -= value5;
                    fpSpread.ComboSelChange -= value6;
                }

                _sprCG112A = value;
                fpSpread = _sprCG112A;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    fpSpread.EditChange += value4;
                    ((Control)fpSpread).MouseDown += value5;
                    fpSpread.ComboSelChange += value6;
                }
            }
        }

        /// <summary>
        /// The sheet is a plain store; handlers live on the grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
        {
            get
            {
                return _sprCG112A_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCG112A_Sheet1 = value;
            }
        }

        /// <summary>
        /// sprCG115AD wires the same five kinds of handler as sprCG112A, each to its own 115AD
        /// method.
        /// </summary>
        internal virtual global::FarPoint.Win.Spread.FpSpread sprCG115AD
        {
            get
            {
                return _sprCG115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Each delegate local starts at default and is assigned straight away; only the
                // assigned values are used.
                global::FarPoint.Win.Spread.ChangeEventHandler Change = default;
                Change = sprCG115AD_Change;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler EditChange = default;
                EditChange = sprCG115AD_EditChange;
                global::FarPoint.Win.Spread.AdvanceEventHandler Advance = default;
                Advance = sprCG115AD_Advance;
                global::System.Windows.Forms.MouseEventHandler MouseDown = default;
                MouseDown = sprCG115AD_MouseDown;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler ComboSelChange = default;
                ComboSelChange = sprCG115AD_ComboSelChange;
                var tmp1292 = _sprCG115AD;
                if (tmp1292 is not null)
                {
                    tmp1292.Change -= Change;
                    tmp1292.EditChange -= EditChange;
                    tmp1292.Advance -= Advance;
                    ((global::System.Windows.Forms.Control)tmp1292).MouseDown -= MouseDown;
                    tmp1292.ComboSelChange -= ComboSelChange;
                }

                _sprCG115AD = value;
                tmp1292 = _sprCG115AD;
                if (tmp1292 is not null)
                {
                    tmp1292.Change += Change;
                    tmp1292.EditChange += EditChange;
                    tmp1292.Advance += Advance;
                    ((global::System.Windows.Forms.Control)tmp1292).MouseDown += MouseDown;
                    tmp1292.ComboSelChange += ComboSelChange;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
        {
            get
            {
                return _sprCG115AD_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCG115AD_Sheet1 = value;
            }
        }
		private void sprDirector_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			// ADD Numbers of Partners WORK only when the last tab of  Row reached
			if (e.AdvanceNext == true)
			{
				// Each advance adds one empty row, so the grid grows one row at a time.
				sprDirector_Sheet1.RowCount = Convert.ToInt32(sprDirector_Sheet1.RowCount + 1.0);
			}
		}
		
		private void sprEmtDTAA_Change(object sender, ChangeEventArgs e)
		{
			// The total box is blanked and then set to 0 so the loop starts from zero. The
			// Schedule EI total is left blank here.
			txtExemptDTAA.Text = "";
			txtISchEITotal.Text = "";
			txtExemptDTAA.Text = Conversions.ToString(0);
            object objTemp;
			for (short intRow = 0; intRow <= ((short) (sprEmtDTAA_Sheet1.NonEmptyRowCount - 1)); intRow++)
			{
				txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(objTemp = sprEmtDTAA_Sheet1.Cells[intRow, 0].Value));
			}
        }

    /// <summary>
    /// The co-owner grid moves Advance and MouseDown only; this property attaches no Change
    /// handler.
    /// </summary>
    internal virtual FpSpread sprITR2CoOwnerProp
    {
        [CompilerGenerated]
        get
        {
            return _sprITR2CoOwnerProp;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            AdvanceEventHandler value2 = sprITR2CoOwnerProp_Advance;
            MouseEventHandler value3 = sprITR2CoOwnerProp_MouseDown;
            FpSpread fpSpread = _sprITR2CoOwnerProp;
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                fpSpread.MouseDown -= value3;
            }

            _sprITR2CoOwnerProp = value;
            fpSpread = _sprITR2CoOwnerProp;
            if (fpSpread != null)
            {
                fpSpread.Advance += value2;
                fpSpread.MouseDown += value3;
            }
        }
    }

        /// <summary>
        /// The sheet properties below are plain stores.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
        {
            get
            {
                return _sprITRDetails_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRDetails_Sheet1 = value;
            }
        }

        /// <summary>
        /// CalculateTotalCG walks this sheet column by column for the long-term land figures.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
        {
            get
            {
                return _sprLTCGLand_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCGLand_Sheet1 = value;
            }
        }
		
		/// <summary>
		/// Each forward advance past the end adds one row to this grid.
		/// </summary>
		private void sprOS2_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprOS2_Sheet1.RowCount++;
			}
		}
		
		/// <summary>
		/// The grid is passed to TPITRMod1.MaximiseSpread on entry, and to MinimisedSprad on leave.
		/// </summary>
		private void sprOS2_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprOS2);
		}
		private void sprOS2_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprOS2);
		}
		
		private void sprOSOther_Change(object sender, ChangeEventArgs e)
		{
			// The total is reset to 0 before the loop because it is summed inside its own text
			// box; without the reset every change would add onto the previous total.
			txtOSOthers.Text = Conversions.ToString(0);
            object objTemp;
			// NonEmptyRowCount is taken as a count from row 0, so only the rows up to that count
			// are added. The short cast limits the loop to 32767 rows.
			for (short intRow = 0; intRow <= ((short) (sprOSOther_Sheet1.NonEmptyRowCount - 1)); intRow++) {
				txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(objTemp = sprOSOther_Sheet1.Cells[intRow, 1].Value));
			}

			// The grid sum is added to the fixed boxes after the loop, so this box holds grid rows
			// plus family pension, the 89A amounts and the 56(2) items together.
			txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtFamilyPension.Text) + Conversion.Val(txtOSNotified89A.Text) + Conversion.Val(txtOSOthNotified89A.Text) + Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text) + Conversion.Val(txtSec562XII.Text) + Conversion.Val(txtSec562XIII.Text));
        }
		
		/// <summary>
		/// Same enter and leave pair as sprOS2.
		/// </summary>
		private void sprOSOther_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(sprOSOther);
		}
		
		private void sprOSOther_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprOSOther);
		}
		
		/// <summary>
		/// Column 1 of every non-empty row is summed into txtIncChrgAtSpecialRate. That box's
		/// setter attaches txtWinningFromLotteries_TextChanged, so each update here also runs that
		/// handler.
		/// </summary>
		private void sprOSSI_Change(object sender, ChangeEventArgs e)
		{
			txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
            object objTemp;
			for (short intRow = 0; intRow <= ((short) (sprOSSI_Sheet1.NonEmptyRowCount - 1)); intRow++) {
				txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(objTemp = sprOSSI_Sheet1.Cells[intRow, 1].Value));
			}
        }

        private void sprPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // Advancing past the last cell appends one row directly after the non-empty rows, so
            // data entry can continue without adding rows manually.
            if (e.AdvanceNext)
            {
                // NonEmptyRowCount is used as the insertion index, which places the new row at the
                // end only while there are no blank rows between filled ones.
                sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        /// <summary>
        /// CalculateTotalCG reads row 12 of each column of this sheet for the short-term total.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
        {
            get
            {
                return _sprSTCGLand_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCGLand_Sheet1 = value;
            }
        }

        /// <summary>
        /// Both salary-detail grids move Change, MouseDown and Advance; the handler names use the
        /// lower-case prefix sprsal.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSal172
        {
            get
            {
                return _sprSal172;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprsal172_Change;
                MouseEventHandler value3 = sprsal172_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprsal172_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSal172;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    ((Control)fpSpread).MouseDown -= value3;
                    fpSpread.Advance -= value4;
                }

                _sprSal172 = value;
                fpSpread = _sprSal172;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    ((Control)fpSpread).MouseDown += value3;
                    fpSpread.Advance += value4;
                }
            }
        }

        /// <summary>
        /// Same wiring as sprSal172, pointed at the 173 handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSal173
        {
            get
            {
                return _sprSal173;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprsal173_Change;
                MouseEventHandler value3 = sprsal173_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprsal173_Advance;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSal173;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    ((Control)fpSpread).MouseDown -= value3;
                    fpSpread.Advance -= value4;
                }

                _sprSal173 = value;
                fpSpread = _sprSal173;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    ((Control)fpSpread).MouseDown += value3;
                    fpSpread.Advance += value4;
                }
            }
        }
		
		private void sprSchAMTC_Change(object sender, ChangeEventArgs e)
		{
			// Row 19 column 1 holds the amount by which row 0 exceeds row 1 in column 5, never
			// negative.
			if (Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) > Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value))
			{
				sprSchAMTC_Sheet1.Cells[19, 1].Text = Conversions.ToString(Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) - Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value));
			}
			else
			{
				sprSchAMTC_Sheet1.Cells[19, 1].Text = Conversions.ToString(0);
			}
			
			// The comparison is exact and case-sensitive ("Yes" only). Under the new regime the
			// credit column 5 for rows 7 to 20 is zeroed and the per-row subtraction is skipped.
			if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
			{
				for (short intRow = 7; intRow <= 20; intRow++)
				{
					sprSchAMTC_Sheet1.Cells[intRow, 5].Value = 0;
				}
            }
            else
			{
				for (short intRow = 7; intRow <= 20; intRow++)
				{
					// Column 3 must be worked out before column 5 because column 5 subtracts
					// column 4 from column 3 for the same row.
					sprSchAMTC_Sheet1.Cells[intRow, 3].Value = Operators.SubtractObject(sprSchAMTC_Sheet1.Cells[intRow, 1].Value, sprSchAMTC_Sheet1.Cells[intRow, 2].Value);
					sprSchAMTC_Sheet1.Cells[intRow, 5].Value = Operators.SubtractObject(sprSchAMTC_Sheet1.Cells[intRow, 3].Value, sprSchAMTC_Sheet1.Cells[intRow, 4].Value);
				}
            }
            // The credit carried to 115JD is read from row 21 column 5 after the rows above have
            // been recomputed.
            txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(sprSchAMTC_Sheet1.Cells[21, 5].Value));
		}
		
		private void sprTDS26QB_EditChange(object sender, EditorNotifyEventArgs e)
		{
			object TempValue;
			// The row total in column 15 is columns 5 + 6 + 8 − 9 − 11; Val turns an empty or
			// non-numeric cell into 0. Example: 100 + 20 + 5 − 10 − 15 = 100.
			sprTDS26QB_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 9].Value) - Conversion.Val(TempValue=sprTDS26QB_Sheet1.Cells[e.Row, 11].Value);
		}
		
		private void txtAMTTotInc_TextChanged(object sender, EventArgs e)
		{
			// The adjusted total is written first because both lines below read it back from
			// txtAMTTotAdj.
			txtAMTTotAdj.Text = Conversions.ToString(Conversion.Val(txtAMTTotInc.Text) + Conversion.Val(txtAMTAdj.Text));
			// The 115JC box copies the adjusted total through Val, so text that is not a number
			// lands here as 0.
			txtTI115JC.Text = Conversions.ToString(Conversion.Val(txtAMTTotAdj.Text));
			// Both conditions must hold: the total after adjustments has to exceed 2000001 and the
			// adjustment itself must be positive, so a large income with no adjustment gives zero.
			// Example: total 3000000 with adjustment 100000 gives round(3000000 × 0.185) = 555000.
			if (Conversion.Val(txtAMTTotAdj.Text) > 2000001 & Conversion.Val(txtAMTAdj.Text) > 0)
			{
				txtAMTJC.Text = Conversions.ToString(System.Math.Round(Conversion.Val(txtAMTTotAdj.Text) * 0.185));
			}
			else
			{
				txtAMTJC.Text = Conversions.ToString(0);
			}
		}

        /// <summary>
        /// The 112A boxes are plain stores; values placed in them raise nothing through these
        /// setters.
        /// </summary>
        internal virtual TextBox txtAcquisitionCost112A
        {
            get
            {
                return _txtAcquisitionCost112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAcquisitionCost112A = value;
            }
        }
		
		private void txtAmtDonationA_TextChanged(object sender, EventArgs e)
		{
			// Total donations add the column 9 totals of the four donation grids A to D.
			txtTotalDonations.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
		}

        internal virtual TextBox txtBalance112A
        {
            get
            {
                return _txtBalance112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtBalance112A = value;
            }
        }

        internal virtual TextBox txtCostAcqWithoutIndx112A
        {
            get
            {
                return _txtCostAcqWithoutIndx112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCostAcqWithoutIndx112A = value;
            }
        }
		
		private void txtDTAA_TextChanged(object sender, EventArgs e)
		{
			// A DTAA change has to refresh both the other-sources net and the lottery figure,
			// since both subtract or depend on it.
			txtOtherGrossIncome_TextChanged(null, null);
			txtWinningFromLotteries_TextChanged(null, null);
		}

        internal virtual TextBox txtDeductions112A
        {
            get
            {
                return _txtDeductions112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductions112A = value;
            }
        }
		
		private void txtDeemedSurcharge_TextChanged(object sender, EventArgs e)
		{
			// Cess is 4% of tax plus surcharge, rounded. Example: tax 10000, surcharge 1000 gives
			// round(11000 × 0.04) = 440, and the deemed total is 11440.
			txtdeemedEducation.Text = Conversions.ToString(System.Math.Round(Conversion.Val(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04));
			txtdeemedTax.Text = Conversions.ToString(Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text));
		}
		
		/// <summary>
		/// Dividend income adds the three dividend boxes. Example: 1000, 500 and 0 give 1500.
		/// </summary>
		private void txtDividend22e_TextChanged(object sender, EventArgs e)
		{
			txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividend22e.Text) + Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22f.Text));
		}
		
		private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
		{
			// Gross other income is dividends, interest, rental, 56(2)(x) and other sources added
			// together.
			txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text));
		}
		
		/// <summary>
		/// Eligible donations add the eligible totals of grids A to D. txtTotalElgDonation's setter
		/// attaches txtTotalElgDonation_TextChanged, so this write passes the total on.
		/// </summary>
		private void txtELgAmtDonationA_TextChanged(object sender, EventArgs e)
		{
			txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
		}

    /// <summary>
    /// A plain store with no handlers.
    /// </summary>
    internal virtual TextBox txtEmail2
    {
        [CompilerGenerated]
        get
        {
            return _txtEmail2;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtEmail2 = value;
        }
    }

        internal virtual TextBox txtExpExclCnctTransfer112A
        {
            get
            {
                return _txtExpExclCnctTransfer112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtExpExclCnctTransfer112A = value;
            }
        }

        internal virtual TextBox txtFairMktValueCapAst112A
        {
            get
            {
                return _txtFairMktValueCapAst112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFairMktValueCapAst112A = value;
            }
        }

        /// <summary>
        /// The setter attaches txtFamilyPension_TextChanged, so typing a pension amount recomputes
        /// the other-sources total.
        /// </summary>
        internal virtual TextBox txtFamilyPension
        {
            get
            {
                return _txtFamilyPension;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtFamilyPension_TextChanged;
                TextBox textBox = _txtFamilyPension;
                if (textBox != null)
                    textBox.TextChanged -= handler;
                _txtFamilyPension = value;
                textBox = _txtFamilyPension;
                if (textBox != null)
                    textBox.TextChanged += handler;
            }
        }
		
		private void txtFamilyPension_TextChanged(object sender, EventArgs e)
		{
			// Calling the grid handler with null arguments works only because the handler never
			// reads sender or e; it recomputes the whole other-sources total.
			sprOSOther_Change(null, null);
		}

    /// <summary>
    /// The three name boxes each attach their own MouseEnter handler; their text changes are not
    /// wired through these setters.
    /// </summary>
    internal virtual TextBox txtFirstName
    {
        [CompilerGenerated]
        get
        {
            return _txtFirstName;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtFirstName_MouseEnter;
            TextBox textBox = _txtFirstName;
            if (textBox != null)
            {
                textBox.MouseEnter -= value2;
            }

            _txtFirstName = value;
            textBox = _txtFirstName;
            if (textBox != null)
            {
                textBox.MouseEnter += value2;
            }
        }
    }
		
		private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
		{
			// Gross tax less 115JD credit is floored at 0, so a credit larger than the tax never
			// gives a negative payable.
			if (Conversion.Val(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text)) < 0)
			{
				txtTaxPayable115JD.Text = Conversions.ToString(0);
			}
			else
			{
				txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
			}
		}

        internal virtual TextBox txtITRDetails
        {
            get
            {
                return _txtITRDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRDetails = value;
            }
        }

    /// <summary>
    /// txtIncChargableSal holds the Schedule TDS1 salary that the JSON warning compares with gross
    /// salary.
    /// </summary>
    internal virtual TextBox txtIncChargableSal
    {
        [CompilerGenerated]
        get
        {
            return _txtIncChargableSal;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtIncChargableSal = value;
        }
    }

    /// <summary>
    /// The special-rate box attaches the lottery handler, not one of its own.
    /// </summary>
    internal virtual TextBox txtIncChrgAtSpecialRate
    {
        [CompilerGenerated]
        get
        {
            return _txtIncChrgAtSpecialRate;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtWinningFromLotteries_TextChanged;
            TextBox textBox = _txtIncChrgAtSpecialRate;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }

            _txtIncChrgAtSpecialRate = value;
            textBox = _txtIncChrgAtSpecialRate;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

        internal virtual TextBox txtLTCGBeforelowerB1B2112A
        {
            get
            {
                return _txtLTCGBeforelowerB1B2112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGBeforelowerB1B2112A = value;
            }
        }

    internal virtual TextBox txtLastName
    {
        [CompilerGenerated]
        get
        {
            return _txtLastName;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtLastName_MouseEnter;
            TextBox textBox = _txtLastName;
            if (textBox != null)
            {
                textBox.MouseEnter -= value2;
            }

            _txtLastName = value;
            textBox = _txtLastName;
            if (textBox != null)
            {
                textBox.MouseEnter += value2;
            }
        }
    }

    internal virtual TextBox txtMiddleName
    {
        [CompilerGenerated]
        get
        {
            return _txtMiddleName;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtMiddleName_MouseEnter;
            TextBox textBox = _txtMiddleName;
            if (textBox != null)
            {
                textBox.MouseEnter -= value2;
            }

            _txtMiddleName = value;
            textBox = _txtMiddleName;
            if (textBox != null)
            {
                textBox.MouseEnter += value2;
            }
        }
    }

    internal virtual TextBox txtMobileNo2
    {
        [CompilerGenerated]
        get
        {
            return _txtMobileNo2;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtMobileNo2 = value;
        }
    }

		private void txtNetSalary_TextChanged(object sender, EventArgs e)
		{
			// Salary income is net salary minus the section 16 total. Worked example: 500000 -
			// 50000 = 450000.
			txtSalaryIncome.Text = Conversions.ToString(Conversion.Val(txtNetSalary.Text) - Conversion.Val(txtDeductionUS16.Text));
		}
		
		/// <summary>
		/// The 115BBE total adds the boxes txtOS68 to txtOS69D; text that is not a number counts as
		/// 0.
		/// </summary>
		private void txtOS68_TextChanged(object sender, EventArgs e)
		{
			txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text));
		}
		
		/// <summary>
		/// The 562x total adds its five component boxes.
		/// </summary>
		private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
		{
			txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
		}
		
		private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
		{
			// Interest income is the sum of all nine interest boxes and is rewritten on every
			// keystroke; non-numeric text counts as 0.
			txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text) + Conversion.Val(txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XISecondProviso.Text) + Conversion.Val(txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XIISecondProviso.Text));
		}
		
		private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
		{
			// Box 57 is taken away while boxes 58 and 59 are added back, then 89A relief and DTAA
			// are removed. Example: gross 1000, 57 = 200, 58 = 50, 59 = 0, 89A = 0, DTAA = 100
			// gives 750.
			txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(txtOtherGrossIncome.Text) - Conversion.Val(txtTotalSec57.Text) + Conversion.Val(txtOSDed58.Text) + Conversion.Val(txtOSDed59.Text) - Conversion.Val(txtIncreliefus89AOS.Text) - Conversion.Val(txtDTAA.Text));
		}

    /// <summary>
    /// txtPAN is a plain store. Its text feeds the file names, the upload and the browser form.
    /// </summary>
    internal virtual TextBox txtPAN
    {
        [CompilerGenerated]
        get
        {
            return _txtPAN;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtPAN = value;
        }
    }

    internal virtual TextBox txtReprAddress
    {
        [CompilerGenerated]
        get
        {
            return _txtReprAddress;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtReprAddress = value;
        }
    }

    internal virtual TextBox txtReprName
    {
        [CompilerGenerated]
        get
        {
            return _txtReprName;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            _txtReprName = value;
        }
    }

		private void txtSal16ia_TextChanged(object sender, EventArgs e)
		{
			
			// Only txtSal16ia triggers this sum, so edits to the other two boxes show up after the
			// next change here.
			txtDeductionUS16.Text = Conversions.ToString(Conversion.Val(txtSal16ia.Text) + Conversion.Val(txtSal16ii.Text) + Conversion.Val(txtSal16iii.Text));
		}

        internal virtual TextBox txtSaleValue112A
        {
            get
            {
                return _txtSaleValue112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue112A = value;
            }
        }
		
		private void txtTaxPayable115JD_TextChanged(object sender, EventArgs e)
		{
			// Relief is also floored at 0: payable 5000 with relief 7000 gives a net liability of
			// 0.
			if (Conversion.Val(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text)) < 0)
			{
				txtNetTaxLiability.Text = Conversions.ToString(0);
			}
			else
			{
				txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(txtTaxPayable115JD.Text) - Conversion.Val(txtTotalRelief.Text));
			}
		}
		/// <summary>
		/// These four boxes are auto-properties with no Synchronized setter and no handlers.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTaxReliefAY
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI
		{
			get;
			set;
		}

    internal virtual TextBox txtTotalElgDonation
    {
        [CompilerGenerated]
        get
        {
            return _txtTotalElgDonation;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtTotalElgDonation_TextChanged;
            TextBox textBox = _txtTotalElgDonation;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }

            _txtTotalElgDonation = value;
            textBox = _txtTotalElgDonation;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

		private void txtTotalGrossSalary_TextChanged(object sender, EventArgs e)
		{
			// Setting Text here fires txtNetSalary_TextChanged, which cascades the change into
			// salary income.
			txtNetSalary.Text = Conversions.ToString(Conversion.Val(txtTotalGrossSalary.Text) - Conversion.Val(txtTotalOtherAllowance.Text) - Conversion.Val(txtIncreliefus89A.Text));
		}
		internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund
		{
			get;
			set;
		}
		internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A
		{
			get;
			set;
		}

    /// <summary>
    /// The lottery box and the special-rate box both attach txtWinningFromLotteries_TextChanged, so
    /// a change in either one runs it.
    /// </summary>
    internal virtual TextBox txtWinningFromLotteries
    {
        [CompilerGenerated]
        get
        {
            return _txtWinningFromLotteries;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        [CompilerGenerated]
        set
        {
            EventHandler value2 = txtWinningFromLotteries_TextChanged;
            TextBox textBox = _txtWinningFromLotteries;
            if (textBox != null)
            {
                textBox.TextChanged -= value2;
            }

            _txtWinningFromLotteries = value;
            textBox = _txtWinningFromLotteries;
            if (textBox != null)
            {
                textBox.TextChanged += value2;
            }
        }
    }

        /// <summary>
        /// ChkManual decides whether CalculateTotalCG writes the capital-gains set-off grid.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox ChkManual{ get{ return _ChkManual; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _ChkManual = value; } }
		
		private void cboResStatus_SelectedIndexChanged(object sender, EventArgs e)
		{
			
			// The sub-status list is cleared and the non-resident group disabled first, so an
			// index outside 0 to 2 leaves both empty and disabled.
			cboSubResident.Items.Clear();
			grbnonResident.Enabled = false;
			
			switch (cboResStatus.SelectedIndex)
			{
				case 0:
					clsITRItems.SubResident(0, cboSubResident);
					
					break;
				case 1:
					clsITRItems.SubResident(1, cboSubResident);
					// The non-resident details are enabled only for status index 1.
					grbnonResident.Enabled = true;
					break;
				case 2:
					clsITRItems.SubResident(2, cboSubResident);
					break;
			}
		}

        /// <summary>
        /// HUF clears and locks the sub-residency combo. Any other status unlocks it but keeps its
        /// text. The match is case-sensitive.
        /// </summary>
        private void cboStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
            {
                cboSubResident.Text = "";
                cboSubResident.Enabled = false;
            }
            else
            {
                cboSubResident.Enabled = true;
            }
        }

        /// <summary>
        /// Like the dividend amounts above, these start at zero. Summing them adds the same
        /// floating-point rounding noted for double values, so round the combined figure.
        /// </summary>
        private double dblLTCGBuyBackShare10;
        /// <summary>
        /// dblLTCGBuyBackShare10 feeds num3 and this field feeds num9 in CalculateTotalCG.
        /// </summary>
        private double dblLTCGBuyBackShare125;
        /// <summary>
        /// Added into the num6 short-term group.
        /// </summary>
        private double dblSTCGBuyBackShare20;
        /// <summary>
        /// Added into the num7 short-term group.
        /// </summary>
        private double dblSTCGBuyBackShare30;
        /// <summary>
        /// Added into num5, the group built on the short-term land-sheet sum.
        /// </summary>
        private double dblSTCGBuyBackShareApp;

        // <summary>
        // txtDividend22f
        // </summary>
        internal virtual TextBox txtDividend22f
        {
            get
            {
                return _txtDividend22f;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Dividend field 22f reuses the 22e handler, so changing either field triggers the
                // same refresh. A separate handler for 22f would have to be bound here in both the
                // detach and attach steps.
                EventHandler eventHandler = txtDividend22e_TextChanged;
                if (_txtDividend22f != null)
                {
                    _txtDividend22f.TextChanged -= eventHandler;
                }
                // Reassigning null only detaches, and the property then stays null until a control
                // is assigned again.
                _txtDividend22f = value;
                if (_txtDividend22f != null)
                {
                    _txtDividend22f.TextChanged += eventHandler;
                }
            }
        }

        // <summary>
        // txtTotalAfter23July
        // </summary>
        internal virtual TextBox txtTotalAfter23July
        {
            get
            {
                return _txtTotalAfter23July;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The after-23-July total deliberately shares the before-23-July handler. Editing
                // either total runs one routine, so that routine must not assume which box raised
                // the event.
                EventHandler eventHandler = txtTotalBefore23July_TextChanged;
                if (_txtTotalAfter23July != null)
                {
                    _txtTotalAfter23July.TextChanged -= eventHandler;
                }
                _txtTotalAfter23July = value;
                if (_txtTotalAfter23July != null)
                {
                    _txtTotalAfter23July.TextChanged += eventHandler;
                }
            }
        }

        // <summary>
        // txtTotalBefore23July
        // </summary>
        internal virtual TextBox txtTotalBefore23July
        {
            get
            {
                return _txtTotalBefore23July;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both date-split totals subscribe this handler. If the handler writes into either
                // of these boxes, it raises TextChanged again and re-enters itself, so any write
                // there needs a guard or an unchanged value.
                EventHandler eventHandler = txtTotalBefore23July_TextChanged;
                if (_txtTotalBefore23July != null)
                {
                    _txtTotalBefore23July.TextChanged -= eventHandler;
                }
                // The field is swapped between the detach and the attach, as in the other setters.
                // Reversing the two steps would leave the old box subscribed and attach twice to
                // the new one.
                _txtTotalBefore23July = value;
                if (_txtTotalBefore23July != null)
                {
                    _txtTotalBefore23July.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Backing fields for the properties above; the handler swaps in their setters read and
        /// write these fields.
        /// </summary>
        private System.Windows.Forms.CheckBox _ChkManual;

        private TextBox _txtDividend22f;

        private TextBox _txtTotalAfter23July;

        private TextBox _txtTotalBefore23July;


        /// <summary>
        /// Writes the sum of the two date-split totals. Example: 400000 before and 100000 after
        /// give 500000.
        /// </summary>
        private void txtTotalBefore23July_TextChanged(object sender, EventArgs e)
        {
            txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(txtTotalBefore23July.Text) + Conversion.Val(txtTotalAfter23July.Text));
        }


        /// <summary>
        /// This is a plain store without events. Changing the control does not trigger a
        /// recalculation through this property.
        /// </summary>
        internal virtual TextBox txtTotalLTCGImmblPrprty
        {
            get
            {
                return this._txtTotalLTCGImmblPrprty;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTotalLTCGImmblPrprty = value;
            }
        }

        private TextBox _txtTotalLTCGImmblPrprty;


		/// <summary>
		/// Fills the advance/self-assessment tax sheet and the 26QB, 16A and TCS sheets for the
		/// assessee and assessment year held in TPITRMod1. Rows are written from index 0 onward, so
		/// existing cells in that range are overwritten but are not cleared first.
		/// </summary>
		private void FillScheduleTDS()
		{
			// Each TDS/TCS sheet has its own row counter, so rows routed to one sheet leave no
			// gaps in the others.
			int intRow26Q = 0, intRow16A = 0, intRowTCS = 0;
			TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			int intRow, intTry;
			// The first query reads the advance-tax challans. The same variable then takes each
			// later query's table.
			DataTable rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			// intRow is shared by the three payment queries. Self-assessment rows from
			// TaxPaidbeforeSelfAssessment and SATax are appended after the advance tax rows
			// instead of overwriting them.
			intRow = 0;
			var loopTo = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo; intTry++)
			{
				// The sheet grows by one row only when the counter reaches its end, so existing
				// rows are reused before new ones are added.
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				// Only challans with a positive amount are written and counted. The sheet may
				// still have grown by a row above for a challan that is skipped here.
				if (Conversion.Val(rsTDSDetails.Rows[intTry]["ChallanAmount"].ToString()) > 0d)
				{
					sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "Advance Tax";
					sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["ChallanDate"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanNo"].ToString();
					sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["ChallanAmount"].ToString());
					intRow += 1;
				}
			}
			// TaxPaidbeforeSelfAssessment rows are labelled SA Tax and written without an amount
			// check.
			TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " AND AY = '" + TPITRMod1.strAY + "' ;";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			var loopTo1 = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo1; intTry++)
			{
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["Amount"].ToString());
				intRow += 1;
			}
			// SATax rows use the same columns and label and continue from the same intRow.
			TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			var loopTo2 = rsTDSDetails.Rows.Count - 1;
			for (intTry = 0; intTry <= loopTo2; intTry++)
			{
				if (intRow >= sprAdvanceTax_Sheet1.RowCount)
					sprAdvanceTax_Sheet1.RowCount += 1;
				sprAdvanceTax_Sheet1.Cells[intRow, 0].Text = "SA Tax";
				sprAdvanceTax_Sheet1.Cells[intRow, 1].Text = rsTDSDetails.Rows[intTry]["BSRCode"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 2].Text = rsTDSDetails.Rows[intTry]["DateOfPayment"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 3].Text = rsTDSDetails.Rows[intTry]["ChallanSrNo"].ToString();
				sprAdvanceTax_Sheet1.Cells[intRow, 4].Value = Conversion.Val(rsTDSDetails.Rows[intTry]["Amount"].ToString());
				intRow += 1;
			}
			// Raises the sheet's change handler by hand, as if cell 0,0 had been edited. Whatever
			// that handler derives from the grid is then refreshed once, after the bulk fill,
			// because filling cells in code does not pass through it.
			sprAdvanceTax_Change(new object(), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
			TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " And AY='" + TPITRMod1.strAY + "'";
			rsTDSDetails = new DataTable();
			rsTDSDetails = Connect.GetTable(TPITRMod1.strsql);
			// With no TDS rows the three sheets are left as they were, but their change handlers
			// are still raised below.
			if (rsTDSDetails.Rows.Count > 0)
			{
				var loopTo3 = rsTDSDetails.Rows.Count - 1;
				for (intTry = 0; intTry <= loopTo3; intTry++)
				{
					// All three sheets are grown on every pass, not just the one that receives the
					// row. This keeps each sheet's RowCount above its own counter, so the write
					// below never indexes past the end.
					if (intRow26Q >= sprTDS26QB_Sheet1.RowCount)
					{
						sprTDS26QB_Sheet1.RowCount += 1;
					}
					if (intRow16A >= sprTDS16A_Sheet1.RowCount)
					{
						sprTDS16A_Sheet1.RowCount += 1;
					}
					if (intRowTCS >= sprTCS_Sheet1.RowCount)
					{
						sprTCS_Sheet1.RowCount += 1;
					}
					// The comparison is ordinal and case-sensitive, and the value is not trimmed.
					// Only an exact "TCS" goes to the TCS sheet.
					if (Operators.CompareString(rsTDSDetails.Rows[intTry]["TDSTCS"].ToString(), "TCS", false) == 0)
					{
						// A non-blank TDSFor marks the entry as belonging to another PAN. The
						// amounts then go to columns 6 and 8 instead of the self columns 5 and 7.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTCS_Sheet1.Cells[intRowTCS, 0].Text = "O - Other PAN";
							sprTCS_Sheet1.Cells[intRowTCS, 1].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 2].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							// Conversion.Val reads the leading number of the text and gives 0 for
							// empty or non-numeric text. A null field therefore shows as "0"
							// rather than raising.
							sprTCS_Sheet1.Cells[intRowTCS, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));

							sprTCS_Sheet1.Cells[intRowTCS, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString()));

						}
						else
						{
							sprTCS_Sheet1.Cells[intRowTCS, 0].Text = "S - Self";
							sprTCS_Sheet1.Cells[intRowTCS, 1].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 5].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 9].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
							sprTCS_Sheet1.Cells[intRowTCS, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString()));

						}
						// The year and brought-forward amount are filled only for a positive
						// brought-forward value. On the 16A sheet the test is non-zero, so a
						// negative value is shown there.
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) > 0d)
						{
							sprTCS_Sheet1.Cells[intRowTCS, 3].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["DeductedYear"].ToString()));
							sprTCS_Sheet1.Cells[intRowTCS, 4].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						intRowTCS += 1;
					}
					else if ((Operators.CompareString(rsTDSDetails.Rows[intTry]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0) | (Operators.CompareString(rsTDSDetails.Rows[intTry]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0) | (TPITRMod1.CheckPAN(rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString()) == false))
					{
						// The deductor TAN goes to column 3 whether the row is for self or another
						// PAN.
						sprTDS26QB_Sheet1.Cells[intRow26Q, 3].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) > 0d)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 5].Text = rsTDSDetails.Rows[intTry]["DeductedYear"].ToString();
							sprTDS26QB_Sheet1.Cells[intRow26Q, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						// The en dash is tested before the plain hyphen, and only the text before
						// the first dash is kept. For example, "194C – Contractors" and "194C -
						// Contractors" both give "194C". Text with no dash is stored trimmed.
						if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("–"))
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('–')[0].Trim();
						}
						else if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("-"))
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('-')[0].Trim();
						}
						else
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 17].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Trim();
						}
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 0].Text = "O - Other PAN";
							sprTDS26QB_Sheet1.Cells[intRow26Q, 1].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							// On the other-PAN branch AmountClaimed fills both columns 9 and 10.
							// TaxDeducted is not written at all.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["OthIncome"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 14].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr = rsTDSDetails.Rows[intTry]["Description"].ToString();
							// A Description that matches no case leaves column 15 empty. The two
							// section-named descriptions are mapped to the same heads as "from
							// House Property" and "from Capital Gain".
							switch (switchExpr)
							{
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "EI";
										break;
									}
							}
							// AmountCarryfd is copied as raw text here, without Val. An empty
							// field stays empty instead of becoming 0.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 16].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						else
						{
							// On the self branch TaxDeducted fills column 7 and AmountClaimed
							// fills column 10; OthIncome and OthPAN are not written.
							sprTDS26QB_Sheet1.Cells[intRow26Q, 0].Text = "S - Self";
							sprTDS26QB_Sheet1.Cells[intRow26Q, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 14].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr1 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr1)
							{
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS26QB_Sheet1.Cells[intRow26Q, 15].Value = "EI";
										break;
									}
							}
							sprTDS26QB_Sheet1.Cells[intRow26Q, 16].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						// The spouse columns are filled only when TDSSpouse trims to exactly
						// "Yes", compared case-sensitively.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							sprTDS26QB_Sheet1.Cells[intRow26Q, 11].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseInc"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 12].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseAmount"].ToString()));
							sprTDS26QB_Sheet1.Cells[intRow26Q, 13].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
						}
						intRow26Q += 1;
					}
					else
					{
						// 16A rows put the TAN in column 3. For any non-zero brought-forward
						// amount they also put the year in column 4 and the amount in column 5.
						sprTDS16A_Sheet1.Cells[intRow16A, 3].Text = rsTDSDetails.Rows[intTry]["DeductorTAN"].ToString();
						if (Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()) != 0d)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 4].Text = rsTDSDetails.Rows[intTry]["DeductedYear"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 5].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountBroughtfd"].ToString()));
						}
						// Same split as on the 26QB sheet, except here the section goes to column
						// 16 instead of column 17.
						if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("–"))
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('–')[0].Trim();
						}
						else if (rsTDSDetails.Rows[intTry]["Section"].ToString().Contains("-"))
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Split('-')[0].Trim();
						}
						else
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 16].Text = rsTDSDetails.Rows[intTry]["Section"].ToString().Trim();
						}
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSFor"].ToString()), "", false) != 0)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 0].Text = "O - Other PAN";
							sprTDS16A_Sheet1.Cells[intRow16A, 1].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							sprTDS16A_Sheet1.Cells[intRow16A, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 8].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 7].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["OthIncome"].ToString()));
							//Pan
							sprTDS16A_Sheet1.Cells[intRow16A, 12].Text = rsTDSDetails.Rows[intTry]["OthPAN"].ToString();
							// Column 12 holds OthPAN at this point, but the spouse step below
							// writes SpousePAN into the same column when TDSSpouse is Yes.
							sprTDS16A_Sheet1.Cells[intRow16A, 13].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr2 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							// The 16A mapping has one extra case: 194N entries are tagged "NA"
							// because they carry no income head.
							switch (switchExpr2)
							{
								case "TDS Deducted u/s 194N":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "NA";
										break;
									}
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "EI";
										break;
									}
							}
							sprTDS16A_Sheet1.Cells[intRow16A, 15].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						else
						{
							// The self branch writes TaxDeducted to column 6, AmountClaimed to
							// column 9 and AmountPaid to column 13.
							sprTDS16A_Sheet1.Cells[intRow16A, 0].Text = "S - Self";
							sprTDS16A_Sheet1.Cells[intRow16A, 6].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["TaxDeducted"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 9].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountClaimed"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 13].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["AmountPaid"].ToString()));
							string switchExpr3 = rsTDSDetails.Rows[intTry]["Description"].ToString();
							switch (switchExpr3)
							{
								case "TDS Deducted u/s 194N":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "NA";
										break;
									}
								case "from House Property":
								case "Rent Paid by Ind/HUF u/s 194IB":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "HP";
										break;
									}

								case "from Business / Profession":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "BP";
										break;
									}

								case "from Capital Gain":
								case "Sales of Immovable Property u/s 194IA":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "CG";
										break;
									}

								case "from Other Sources":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "OS";
										break;
									}

								case "from Exempt Income":
									{
										sprTDS16A_Sheet1.Cells[intRow16A, 14].Value = "EI";
										break;
									}
							}
							sprTDS16A_Sheet1.Cells[intRow16A, 15].Text = rsTDSDetails.Rows[intTry]["AmountCarryfd"].ToString();
						}
						// Spouse income, amount and PAN go to columns 10, 11 and 12 only for an
						// exact Yes.
						if (Operators.CompareString(Strings.Trim(rsTDSDetails.Rows[intTry]["TDSSpouse"].ToString()), "Yes", false) == 0)
						{
							sprTDS16A_Sheet1.Cells[intRow16A, 10].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseInc"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 11].Text = Conversions.ToString(Conversion.Val(rsTDSDetails.Rows[intTry]["SpouseAmount"].ToString()));
							sprTDS16A_Sheet1.Cells[intRow16A, 12].Text = rsTDSDetails.Rows[intTry]["SpousePAN"].ToString();
						}
						// The 16A counter advances once for each row routed here.
						intRow16A += 1;
					}
				}

			}
			// This releases only the last table fetched. The earlier tables were replaced by
			// reassignment.
			rsTDSDetails.Dispose();
			// The three TDS/TCS sheets are refreshed only after all rows are placed, so each
			// handler sees the complete sheet.
			sprTDS26QB_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
			sprTDS16A_Change(new object(), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
			sprTCS_Change(new object(), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
		}

        /// <summary>
        /// Builds the preview through WordPopulation and resets the cursor. Errors are logged and
        /// reported so they do not escape the click handler.
        /// </summary>
        private void PicPreview_Click(object sender, EventArgs e)
        {
            ProjectData.ClearProjectError();
            try
            {
                WordPopulation();
                Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);

                string argstrEventName = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref argstrEventName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

		private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
		{
			// The upload object receives the assessee number, the year, the PAN, the e-filing
			// password and the last generated file from strITRFile; the browser and task are fixed
			// values.
			var clsLogin = new ElvaTec.clsLogin();

            clsLogin.intAssesseeNo = TPITRMod1.intAssesseeNo;
			clsLogin.strAY = TPITRMod1.strAY;
			clsLogin.strPAN = txtPAN.Text;
			clsLogin.strPWD = strefilingPwd;
			clsLogin.strXMLFile = TPITRMod1.strITRFile;
			clsLogin.strWebBrowser = "Chrome";
			clsLogin.strITR = "ITR-3";
			clsLogin.strTask = "Upload";
			// Runs on the BackgroundWorker thread and not the UI thread.
			clsLogin.DIT_Upload_Return();
		}
        private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }

    /// <summary>
    /// Fills the labels of the shared frmWebBrowser form with this form's date of birth, PAN,
    /// password and full name, then shows that form in front. lblITR receives the text 1.
    /// </summary>
    private void lblDITLogin_Click(object sender, EventArgs e)
    {
        ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
        ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(1);
        ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
        ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
        ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
        ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
        ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
    }

		/// <summary>
		/// Each MouseDown handler stores its grid in TPITRMod1.activeSpread, replacing whichever
		/// grid was stored before.
		/// </summary>
		private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprBankForeign;
		}

		/// <summary>
		/// The deduction grids each grow by one row per forward advance, the same rule as the other
		/// grids.
		/// </summary>
		private void sprCGDeduction115F_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction115F_Sheet1.RowCount++;
			}
		}

		private void sprCGDeduction54B_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54B_Sheet1.RowCount++;
			}
		}

        /// <summary>
        /// The 54B total starts blank and adds column 4 of each non-empty row; Val reads the blank
        /// start as 0.
        /// </summary>
        private void sprCGDeduction54B_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54B.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54B.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54B_Sheet1.Cells[acrdRow, 4].Value)));
        }

		private void sprCGDeduction54EC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54EC_Sheet1.RowCount++;
			}
		}

        /// <summary>
        /// The 54EC total reads column 3, where the 54 and 54B grids read column 4.
        /// </summary>
        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            for (int line = checked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[lnCnt, 3].Value));
            }
        }

		private void sprCGDeduction54F_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54F_Sheet1.RowCount++;
			}
		}

		private void sprCGDeduction54_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54_Sheet1.RowCount++;
			}
		}

		private void sprCGDeduction54_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Starting from "" is fine because Val reads an empty string as 0.
			txtTotalDeduction54.Text = "";
			for (int x54 = 0, lastRow = checked(sprCGDeduction54_Sheet1.NonEmptyRowCount - 1); x54 <= lastRow; x54 = checked(x54 + 1))
			{
				txtTotalDeduction54.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54.Text) + Conversion.Val(sprCGDeduction54_Sheet1.Cells[x54, 4].Value));
			}
		}

    private void sprOS2_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprOS2;
    }

        /// <summary>
        /// withBlock is a local reference to the sheet, so the row is added to the grid itself.
        /// </summary>
        private void sprOtherAllowanceDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                var withBlock = sprOtherAllowanceDetails_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        /// <summary>
        /// Column 1 of each non-empty row is summed into txtTotalOtherAllowance, which
        /// txtTotalGrossSalary_TextChanged subtracts from gross salary.
        /// </summary>
        private void sprOtherAllowanceDetails_Change(object sender, ChangeEventArgs e)
        {
            txtTotalOtherAllowance.Text = "";
            {
                var withBlock = this.sprOtherAllowanceDetails_Sheet1;
                // ToShort throws OverflowException if the sheet has more than 32767 filled rows.
                short loopTo = Microsoft.VisualBasic.CompilerServices.Conversions.ToShort(withBlock.NonEmptyRowCount - 1);
                for (short intRow = 0, loopTo1 = loopTo; intRow <= loopTo1; intRow++)
                    txtTotalOtherAllowance.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Conversion.Val(txtTotalOtherAllowance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[intRow, 1].Value)));
            }
        }

        private void sprOtherAllowanceDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherAllowanceDetails;
        }

    /// <summary>
    /// The checked block covers the row increment, so a RowCount already at int.MaxValue throws
    /// instead of wrapping.
    /// </summary>
    private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        checked
        {
            if (e.AdvanceNext)
            {
                sprOtherExemptDetails_Sheet1.RowCount++;
            }
        }
    }

		/// <summary>
		/// Column 2 of each non-empty exempt-income row is summed into txtOtherExemptIncome.
		/// </summary>
		private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOtherExemptIncome.Text = "";
			// The checked cast throws if there are more than 32768 non-empty rows. With none, num
			// is -1 and the loop ends at once.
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
				// The step is unchecked, but the bound is at most 32767, so the loop ends before
				// the counter could wrap.
				unchecked
				{
					num2 = (short)(num2 + 1);
				}
			}
		}

        /// <summary>
        /// Recomputes column 7 as column 5 minus column 6 for every non-empty row. Column 7 is
        /// summed into income and column 8 into TDS, and rows whose column 3 holds one of three
        /// exempt codes also add column 7 to the exempt total.
        /// </summary>
        private void sprPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchPTIIncome.Text = Conversions.ToString(0);
            txtSchPTITDS.Text = Conversions.ToString(0);
            txtExemptPass.Text = Conversions.ToString(0);
            for (int line = checked(sprPTI_Sheet1.NonEmptyRowCount - 1), lnCnt = 0; lnCnt <= line; lnCnt = checked(lnCnt + 1))
            {
                // Example: 10000 in column 5 and 2500 in column 6 give 7500 in column 7.
                sprPTI_Sheet1.Cells[lnCnt, 7].Value = Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 5].Value) - Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 6].Value);
                txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 7].Value));
                txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 8].Value));
                // The three codes are matched exactly and case-sensitively, and | evaluates all
                // three comparisons.
                if (Operators.CompareString(sprPTI_Sheet1.Cells[lnCnt, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[lnCnt, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[lnCnt, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
                {
                    txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(sprPTI_Sheet1.Cells[lnCnt, 7].Value));
                }
            }
        }

		private void sprPTI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprPTI;
		}

        /// <summary>
        /// Keeps column 15 of the edited row current. For Other-PAN rows it is column 8 minus
        /// column 9, e.g. 5000 - 3000 = 2000. For self rows it is columns 5 + 6 - 9, e.g. 1000 +
        /// 4000 - 3000 = 2000.
        /// </summary>
        private void sprTDS16A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprTDS16A_Sheet1.Cells[e.Row, 0].Text == "O - Other PAN")
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = (Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = (Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
            }
        }

        /// <summary>
        /// The surcharge total adds txtSurcharge25per and txtSurcharge.
        /// </summary>
        private void txtSurcharge25per_TextChanged(object sender, EventArgs e)
        {
            txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(txtSurcharge25per.Text) + Conversion.Val(txtSurcharge.Text));
        }

        /// <summary>
        /// From here on are the backing fields for the form's controls and state; the properties in
        /// this file read and write the matching underscore fields.
        /// </summary>
        private string ITRDetailsTag;
        private System.Windows.Forms.CheckBox _ChkuploadITR;

        private FarPoint.Win.Spread.FpSpread _FpSpread1;


    /// <summary>
    /// Label backing fields. AccessedThroughProperty records the property that wraps the field.
    /// </summary>
    [CompilerGenerated]
    [AccessedThroughProperty("Label1")]
    private Label _Label1;
        private Label _Label10;

        private Label _Label100;

        private Label _Label101;


        private Label _Label102;
        private Label _Label103;

        private Label _Label104;

        private Label _Label105;

        private Label _Label106;

        private Label _Label107;

        private Label _Label108;

        private Label _Label109;

        private Label _Label11;

        private Label _Label110;

        private Label _Label112;

        private Label _Label113;

        private Label _Label114;

        private Label _Label115;

        private Label _Label116;

        private Label _Label117;

        private Label _Label118;

        private Label _Label119;

        private Label _Label12;

        private Label _Label120;

        private Label _Label121;

        private System.Windows.Forms.Label _Label122;

        private System.Windows.Forms.Label _Label123;

        private Label _Label124;

        private Label _Label125;

        private Label _Label126;

        private System.Windows.Forms.Label _Label129;

        private Label _Label13;


        private Label _Label130;
        private Label _Label132;

        private System.Windows.Forms.Label _Label133;

        private System.Windows.Forms.Label _Label134;

        private System.Windows.Forms.Label _Label135;

        private System.Windows.Forms.Label _Label136;

        private System.Windows.Forms.Label _Label137;

        private Label _Label138;

        private Label _Label14;

        private Label _Label141;

        private Label _Label142;

        private Label _Label143;

        private System.Windows.Forms.Label _Label144;

        private System.Windows.Forms.Label _Label145;

        private System.Windows.Forms.Label _Label146;

        private System.Windows.Forms.Label _Label147;

        private System.Windows.Forms.Label _Label148;

        private Label _Label149;

        private Label _Label15;

        private System.Windows.Forms.Label _Label150;

        private System.Windows.Forms.Label _Label151;

        private System.Windows.Forms.Label _Label152;

        private System.Windows.Forms.Label _Label153;

        private System.Windows.Forms.Label _Label154;


        private Label _Label155;
        private System.Windows.Forms.Label _Label156;

        private System.Windows.Forms.Label _Label157;

        private System.Windows.Forms.Label _Label158;

        private System.Windows.Forms.Label _Label159;

        private System.Windows.Forms.Label _Label160;

        private System.Windows.Forms.Label _Label161;

        private Label _Label163;

        private Label _Label164;

        private Label _Label165;


    [CompilerGenerated]
    [AccessedThroughProperty("Label166")]
    private Label _Label166;
        private Label _Label167;

        private Label _Label168;

        private Label _Label169;

        private Label _Label17;

        private Label _Label170;

        private Label _Label174;

        private Label _Label175;

        private Label _Label177;


        private Label _Label178;
        private Label _Label179;

        private Label _Label18;

        private Label _Label180;

        private Label _Label181;

        private Label _Label182;

        private Label _Label183;

        private Label _Label184;

        private Label _Label185;

        private Label _Label186;

        private Label _Label188;

        private Label _Label189;

        private Label _Label19;


    [CompilerGenerated]
    [AccessedThroughProperty("Label190")]
    private Label _Label190;

    [CompilerGenerated]
    [AccessedThroughProperty("Label191")]
    private Label _Label191;

    [CompilerGenerated]
    [AccessedThroughProperty("Label192")]
    private Label _Label192;
        private Label _Label193;

        private Label _Label194;

        private Label _Label195;

        private System.Windows.Forms.Label _Label196;

        private Label _Label198;

        private System.Windows.Forms.Label _Label2;

        private Label _Label20;

        private Label _Label200;

        private Label _Label201;

        private Label _Label202;


        private Label _Label203;
        private Label _Label205;


        private global::System.Windows.Forms.Label _Label208;
        private Label _Label21;

        private Label _Label210;

        private Label _Label211;

        private Label _Label212;

        private Label _Label213;

        private Label _Label214;

        private Label _Label215;

        private Label _Label216;

        private Label _Label217;


    [CompilerGenerated]
    [AccessedThroughProperty("Label218")]
    private Label _Label218;

    [CompilerGenerated]
    [AccessedThroughProperty("Label219")]
    private Label _Label219;
        private Label _Label22;

        private System.Windows.Forms.Label _Label220;


    [CompilerGenerated]
    [AccessedThroughProperty("Label221")]
    private Label _Label221;

    [CompilerGenerated]
    [AccessedThroughProperty("Label222")]
    private Label _Label222;
        private Label _Label223;

        private Label _Label224;


    [CompilerGenerated]
    [AccessedThroughProperty("Label225")]
    private Label _Label225;

    [CompilerGenerated]
    [AccessedThroughProperty("Label226")]
    private Label _Label226;

    [CompilerGenerated]
    [AccessedThroughProperty("Label227")]
    private Label _Label227;
        private Label _Label228;

        private Label _Label229;

        private Label _Label230;


    [CompilerGenerated]
    [AccessedThroughProperty("Label232")]
    private Label _Label232;

    [CompilerGenerated]
    [AccessedThroughProperty("Label233")]
    private Label _Label233;
        private Label _Label235;

        private Label _Label236;

        private Label _Label237;

        private Label _Label238;

        private Label _Label239;

        private Label _Label24;

        private Label _Label240;

        private Label _Label241;

        private Label _Label242;

        private Label _Label243;

        private Label _Label244;

        private Label _Label245;

        private Label _Label246;

        private Label _Label247;

        private Label _Label248;

        private Label _Label249;

        private Label _Label25;

        private Label _Label250;

        private Label _Label251;

        private Label _Label252;

        private Label _Label253;

        private Label _Label254;

        private Label _Label255;

        private Label _Label256;

        private Label _Label257;

        private Label _Label258;

        private Label _Label259;

        private Label _Label26;

        private Label _Label260;

        private Label _Label261;

        private Label _Label262;

        private Label _Label263;

        private Label _Label264;

        private Label _Label265;

        private Label _Label266;

        private Label _Label267;

        private Label _Label268;

        private Label _Label269;


    [CompilerGenerated]
    [AccessedThroughProperty("Label27")]
    private Label _Label27;
        private Label _Label270;

        private Label _Label271;

        private Label _Label272;

        private Label _Label273;

        private Label _Label274;

        private Label _Label275;

        private Label _Label276;

        private Label _Label277;

        private Label _Label278;

        private Label _Label279;


    [CompilerGenerated]
    [AccessedThroughProperty("Label28")]
    private Label _Label28;
        private Label _Label280;

        private Label _Label281;

        private Label _Label282;

        private Label _Label283;

        private Label _Label284;

        private Label _Label285;

        private Label _Label286;

        private Label _Label287;

        private Label _Label288;

        private Label _Label289;


    [CompilerGenerated]
    [AccessedThroughProperty("Label29")]
    private Label _Label29;
        private Label _Label290;

        private Label _Label291;

        private Label _Label292;

        private Label _Label293;

        private Label _Label294;

        private Label _Label295;

        private Label _Label296;

        private Label _Label297;


        private Label _Label298;
        private Label _Label299;

        private Label _Label3;


    [CompilerGenerated]
    [AccessedThroughProperty("Label30")]
    private Label _Label30;
        private Label _Label300;

        private Label _Label301;

        private Label _Label302;

        private Label _Label303;

        private Label _Label304;

        private Label _Label305;

        private Label _Label307;

        private Label _Label308;

        private Label _Label309;


    [CompilerGenerated]
    [AccessedThroughProperty("Label31")]
    private Label _Label31;

        private Label _Label310;
        private Label _Label311;


        private Label _Label312;
        private Label _Label313;


        private Label _Label314;
        private Label _Label317;


        private Label _Label318;
        private System.Windows.Forms.Label _Label319;


    [CompilerGenerated]
    [AccessedThroughProperty("Label32")]
    private Label _Label32;

        private Label _Label320;
        private Label _Label321;

        private global::System.Windows.Forms.Label _Label322;

        private Label _Label323;

        private Label _Label324;

        private Label _Label325;

        private Label _Label326;

        private Label _Label327;

        private Label _Label328;

        private Label _Label329;


    [CompilerGenerated]
    [AccessedThroughProperty("Label33")]
    private Label _Label33;
        private Label _Label330;

        private Label _Label331;

        private Label _Label333;

        private global::System.Windows.Forms.Label _Label334;

        private global::System.Windows.Forms.Label _Label335;

        private global::System.Windows.Forms.Label _Label336;

        private Label _Label337;

        private Label _Label338;

        private Label _Label339;

        private Label _Label34;

        private Label _Label340;

        private Label _Label341;

        private Label _Label342;

        private Label _Label343;

        private Label _Label344;

        private Label _Label345;

        private Label _Label346;

        private Label _Label347;

        private Label _Label348;

        private Label _Label349;

        private Label _Label35;

        private Label _Label350;

        private Label _Label351;

        private Label _Label352;

        private Label _Label353;

        private Label _Label354;

        private Label _Label355;

        private Label _Label356;

        private Label _Label357;

        private Label _Label358;

        private Label _Label359;

        private Label _Label36;

        private Label _Label360;

        private Label _Label361;

        private Label _Label362;

        private Label _Label363;

        private Label _Label364;

        private Label _Label365;

        private Label _Label366;

        private Label _Label367;

        private Label _Label368;

        private Label _Label369;

        private Label _Label37;

        private Label _Label370;

        private Label _Label371;

        private Label _Label372;

        private Label _Label373;

        private Label _Label374;

        private Label _Label375;

        private Label _Label376;

        private Label _Label377;

        private Label _Label378;

        private Label _Label379;

        private Label _Label38;

        private Label _Label380;

        private Label _Label381;

        private Label _Label382;

        private Label _Label383;

        private Label _Label384;

        private Label _Label385;

        private Label _Label386;

        private Label _Label387;

        private Label _Label388;

        private Label _Label389;

        private Label _Label39;

        private Label _Label390;

        private Label _Label391;

        private Label _Label392;

        private global::System.Windows.Forms.Label _Label397;

        private global::System.Windows.Forms.Label _Label398;

        private global::System.Windows.Forms.Label _Label399;


    [CompilerGenerated]
    [AccessedThroughProperty("Label4")]
    private Label _Label4;
        private Label _Label40;

        private global::System.Windows.Forms.Label _Label401;

        private global::System.Windows.Forms.Label _Label402;

        private global::System.Windows.Forms.Label _Label403;

        private global::System.Windows.Forms.Label _Label404;

        private global::System.Windows.Forms.Label _Label405;

        private global::System.Windows.Forms.Label _Label407;

        private global::System.Windows.Forms.Label _Label408;

        private global::System.Windows.Forms.Label _Label409;

        private Label _Label41;

        private global::System.Windows.Forms.Label _Label410;

        private global::System.Windows.Forms.Label _Label411;

        private global::System.Windows.Forms.Label _Label412;

        private global::System.Windows.Forms.Label _Label413;

        private global::System.Windows.Forms.Label _Label414;

        private global::System.Windows.Forms.Label _Label415;

        private Label _Label42;

        private System.Windows.Forms.Label _Label422;

        private System.Windows.Forms.Label _Label423;

        private System.Windows.Forms.Label _Label424;

        private System.Windows.Forms.Label _Label425;

        private global::System.Windows.Forms.Label _Label429;

        private Label _Label43;

        private Label _Label44;

        private System.Windows.Forms.Label _Label446;

        private Label _Label45;

        private System.Windows.Forms.Label _Label450;

        private System.Windows.Forms.Label _Label451;

        private System.Windows.Forms.Label _Label452;

        private System.Windows.Forms.Label _Label453;

        private System.Windows.Forms.Label _Label454;

        private System.Windows.Forms.Label _Label455;

        private System.Windows.Forms.Label _Label456;

        private System.Windows.Forms.Label _Label457;

        private System.Windows.Forms.Label _Label458;

        private System.Windows.Forms.Label _Label459;

        private Label _Label46;

        private System.Windows.Forms.Label _Label460;

        private System.Windows.Forms.Label _Label461;

        private System.Windows.Forms.Label _Label462;

        private System.Windows.Forms.Label _Label463;

        private System.Windows.Forms.Label _Label464;

        private System.Windows.Forms.Label _Label465;

        private System.Windows.Forms.Label _Label466;

        private System.Windows.Forms.Label _Label467;

        private System.Windows.Forms.Label _Label468;

        private System.Windows.Forms.Label _Label469;

        private Label _Label47;

        private System.Windows.Forms.Label _Label470;

        private System.Windows.Forms.Label _Label471;

        private System.Windows.Forms.Label _Label472;

        private System.Windows.Forms.Label _Label473;

        private System.Windows.Forms.Label _Label474;

        private System.Windows.Forms.Label _Label475;

        private System.Windows.Forms.Label _Label476;

        private System.Windows.Forms.Label _Label477;

        private System.Windows.Forms.Label _Label478;

        private System.Windows.Forms.Label _Label479;

        private Label _Label48;

        private System.Windows.Forms.Label _Label480;

        private System.Windows.Forms.Label _Label481;

        private System.Windows.Forms.Label _Label482;

        private System.Windows.Forms.Label _Label483;

        private System.Windows.Forms.Label _Label484;

        private System.Windows.Forms.Label _Label485;

        private System.Windows.Forms.Label _Label486;

        private System.Windows.Forms.Label _Label487;

        private System.Windows.Forms.Label _Label488;

        private System.Windows.Forms.Label _Label489;

        private Label _Label49;

        private System.Windows.Forms.Label _Label490;

        private Label _Label491;

        private Label _Label492;

        private Label _Label493;

        private Label _Label494;

        private Label _Label495;

        private Label _Label496;

        private Label _Label497;

        private Label _Label498;

        private Label _Label499;


    [CompilerGenerated]
    [AccessedThroughProperty("Label5")]
    private Label _Label5;
        private Label _Label50;

        private Label _Label500;

        private Label _Label501;

        private Label _Label502;

        private Label _Label503;

        private Label _Label504;

        private Label _Label505;

        private Label _Label506;

        private Label _Label507;

        private Label _Label508;

        private Label _Label509;

        private Label _Label51;

        private Label _Label510;

        private Label _Label511;

        private Label _Label512;

        private Label _Label513;

        private Label _Label514;

        private Label _Label515;

        private Label _Label516;

        private System.Windows.Forms.Label _Label517;

        private System.Windows.Forms.Label _Label518;

        private System.Windows.Forms.Label _Label519;

        private Label _Label52;

        private System.Windows.Forms.Label _Label520;

        private System.Windows.Forms.Label _Label521;

        private System.Windows.Forms.Label _Label522;

        private System.Windows.Forms.Label _Label523;

        private System.Windows.Forms.Label _Label524;

        private System.Windows.Forms.Label _Label525;

        private System.Windows.Forms.Label _Label526;

        private System.Windows.Forms.Label _Label527;

        private System.Windows.Forms.Label _Label528;

        private Label _Label53;

        private Label _Label54;

        private Label _Label55;

        private Label _Label56;

        private Label _Label57;

        private Label _Label58;

        private Label _Label59;

        private Label _Label60;

        private Label _Label61;

        private Label _Label62;

        private Label _Label63;

        private System.Windows.Forms.Label _Label64;

        private Label _Label65;

        private Label _Label66;

        private Label _Label67;

        private Label _Label68;

        private Label _Label69;


    [CompilerGenerated]
    [AccessedThroughProperty("Label7")]
    private Label _Label7;
        private Label _Label70;

        private Label _Label71;

        private Label _Label72;

        private Label _Label73;

        private Label _Label74;

        private Label _Label75;

        private Label _Label76;

        private Label _Label77;

        private Label _Label78;

        private Label _Label79;


    [CompilerGenerated]
    [AccessedThroughProperty("Label8")]
    private Label _Label8;
        private Label _Label80;

        private Label _Label81;

        private Label _Label82;

        private Label _Label83;

        private Label _Label84;

        private Label _Label85;

        private Label _Label86;

        private Label _Label87;

        private Label _Label88;

        private Label _Label89;


        private Label _Label9;
        private Label _Label90;

        private Label _Label91;

        private Label _Label92;

        private Label _Label93;

        private Label _Label94;

        private Label _Label95;

        private Label _Label96;

        private Label _Label97;

        private Label _Label98;

        private Label _Label99;


        /// <summary>
        /// Backing fields for panels, tab pages, text boxes, buttons, combos and menus; the tab
        /// page, combo and group box properties above read them.
        /// </summary>
        private LinkLabel _LinkLabel1;
        private Panel _Panel1;

        private Panel _Panel3;

        private PictureBox _PicDSC;

        private TabControl _TabControl1;

        private TabPage _TabPage1;

        private TabPage _TabPage10;

        private TabPage _TabPage11;

        private TabPage _TabPage12;

        private TabPage _TabPage13;

        private TabPage _TabPage14;

        private TabPage _TabPage15;


    [CompilerGenerated]
    [AccessedThroughProperty("TabPage16")]
    private TabPage _TabPage16;
        private TabPage _TabPage17;

        private TabPage _TabPage18;

        private TabPage _TabPage19;

        private TabPage _TabPage2;

        private TabPage _TabPage20;

        private TabPage _TabPage21;

        private TabPage _TabPage22;

        private System.Windows.Forms.TabPage _TabPage23;

        private System.Windows.Forms.TabPage _TabPage24;

        private System.Windows.Forms.TabPage _TabPage25;

        private System.Windows.Forms.TabPage _TabPage26;

        private TabPage _TabPage3;

        private TabPage _TabPage4;

        private TabPage _TabPage5;

        private TabPage _TabPage6;

        private TabPage _TabPage7;

        private TabPage _TabPage8;

        private TabPage _TabPage9;

        private System.Windows.Forms.TextBox _TextBox1;

        private TextBox _TextBox12;

        private TextBox _TextBox13;

        private TextBox _TextBox14;

        private System.Windows.Forms.TextBox _TextBox3;

        private ToolTip _ToolTip1;


        private Button _btnITRDetails;

        private Button _btnLTCG1;
        private Button _btnLTCG7;

        private Button _btnLTCG8;

        private Button _btnNext;

        private Button _btnPrev;

        private Button _btnSTCG1;

        private Button _btnSTCG2;


        private Button _btnSal171;

        private Button _btnSal172;

        private Button _btnSal173;
        private Button _btnSaveToComputation;

        private Button _btnTenantDetails;

        private ComboBox _cbo80DDBType;

        private ComboBox _cbo80DDType;

        private ComboBox _cbo80UType;

        private ComboBox _cboBenefitUs115HFlg;

        private ComboBox _cboCapacity;

        private ComboBox _cboCountry;

        private global::System.Windows.Forms.ComboBox _cboDiposited1Crore;

        private global::System.Windows.Forms.ComboBox _cboDirector;

        private global::System.Windows.Forms.ComboBox _cboElectric;

        private System.Windows.Forms.ComboBox _cboFiiFpiFlag;

        private System.Windows.Forms.ComboBox _cboITRDueDate;

        private System.Windows.Forms.ComboBox _cboITRUAssyr;

        private System.Windows.Forms.ComboBox _cboITRUField139;

        private System.Windows.Forms.ComboBox _cboITRUITRType;

        private System.Windows.Forms.ComboBox _cboITRUTaxReturn;

        private System.Windows.Forms.ComboBox _cboITRUTaxcredit;

        private System.Windows.Forms.ComboBox _cboITRUfill139;

        private System.Windows.Forms.ComboBox _cboITRUpdatingInc;

        private System.Windows.Forms.ComboBox _cboOutNewTax;

        private global::System.Windows.Forms.ComboBox _cboParentsSeniorCitizenFlag;

        private global::System.Windows.Forms.ComboBox _cboRep;

        private ComboBox _cboResStatus;

        private ComboBox _cboReturnCode;

        private ComboBox _cboReturnType;

        private System.Windows.Forms.ComboBox _cboSch5A;

        private global::System.Windows.Forms.ComboBox _cboSeniorCitizenFlag;

        private global::System.Windows.Forms.ComboBox _cboSevenProvo;

        private ComboBox _cboState;

        private ComboBox _cboStatus;

        private ComboBox _cboSubResident;

        private ComboBox _cboTR;

        private global::System.Windows.Forms.ComboBox _cboTravelExpenses;

        private global::System.Windows.Forms.ComboBox _cboUnlisted;

        private System.Windows.Forms.CheckBox _chkEditGCSetoff;

        private System.Windows.Forms.CheckBox _chkPDF;

        private System.Windows.Forms.CheckBox _chkprintdate;

        private System.Windows.Forms.Button _cmdDetailsOfCoOwner;

        private GroupBox _grbCoOwnProperty;

        private GroupBox _grbITRDetails;

        private GroupBox _grbSal172;

        private GroupBox _grbSal173;

        private GroupBox _grbTenant;

        private GroupBox _grbnonResident;

        private Label _lblDITLogin;

        private Label _lblFillFrom;

        private System.Windows.Forms.Label _lblITR2;

        private ToolStripMenuItem _mnuDeleteRow;

        private ToolStripMenuItem _mnuInsertRow;

        private ContextMenuStrip _mnuOption;

        private ToolStripMenuItem _mnuPreview;

        private ToolStripMenuItem _mnuPrint;

        private MaskedTextBox _mskDOB;

        private System.Windows.Forms.MaskedTextBox _mskDate148;

        private System.Windows.Forms.MaskedTextBox _mskFormDate;

        private MaskedTextBox _mskITRUDate;

        private System.Windows.Forms.MaskedTextBox _mskITRUpan;

        private System.Windows.Forms.MaskedTextBox _mskLEIDate;

        private TextBox _mskReprPAN;

        private System.Windows.Forms.PictureBox _piclocknewregime;

        private Panel _pnlLTCG1;

        private Panel _pnlLTCG7;

        private Panel _pnlLTCG8;

        private Panel _pnlSTCG1;

        private Panel _pnlSTCG2;

        /// <summary>
        /// Grid fields come in pairs, an FpSpread and its SheetView. The grid properties above move
        /// handlers on the FpSpread field and treat the sheet field as a plain store.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr80DD;

        private FarPoint.Win.Spread.SheetView _spr80DD_Sheet1;

        private FpSpread _spr80GA;

        private SheetView _spr80GA_Sheet1;

        private FpSpread _spr80GB;

        private SheetView _spr80GB_Sheet1;

        private FpSpread _spr80GC;

        private SheetView _spr80GC_Sheet1;

        private FpSpread _spr80GD;

        private SheetView _spr80GD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GGC;

        private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80U;

        private FarPoint.Win.Spread.SheetView _spr80U_Sheet1;

        private FpSpread _sprAdvanceTax;

        private SheetView _sprAdvanceTax_Sheet1;

        private FpSpread _sprBankForeign;

        private SheetView _sprBankForeign_Sheet1;

        private FpSpread _sprBfCfLosses;

        private SheetView _sprBfCfLosses_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCG112A;

        private FarPoint.Win.Spread.SheetView _sprCG112A_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprCG115AD;

        private global::FarPoint.Win.Spread.SheetView _sprCG115AD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction115F;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction115F_Sheet1;

        private FpSpread _sprCGDeduction54;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54B;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54B_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54EC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54F;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54F_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54_Sheet1;

        private FpSpread _sprCurrYearSetoff;

        private SheetView _sprCurrYearSetoff_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDeduct7;

        private FarPoint.Win.Spread.SheetView _sprDeduct7_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDeduct8;

        private FarPoint.Win.Spread.SheetView _sprDeduct8_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDirector;

        private FarPoint.Win.Spread.SheetView _sprDirector_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprEIagri;

        private FarPoint.Win.Spread.SheetView _sprEIagri_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprESOP;

        private FarPoint.Win.Spread.SheetView _sprESOP_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprEmtDTAA;

        private FarPoint.Win.Spread.SheetView _sprEmtDTAA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprHouseProperty;

        private FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;

        private FpSpread _sprITR2CoOwnerProp;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAG;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAG_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;

        private FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchdTR;

        private FarPoint.Win.Spread.SheetView _sprITR2SchdTR_Sheet1;


        private FarPoint.Win.Spread.FpSpread _sprITRDetails;
        private FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRUReasons;

        private FarPoint.Win.Spread.SheetView _sprITRUReasons_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRUReturn;

        private FarPoint.Win.Spread.SheetView _sprITRUReturn_Sheet1;

        private FpSpread _sprITRUTxPayment;

        private FpSpread _sprITRUTxPayment2;

        private SheetView _sprITRUTxPayment2_Sheet1;

        private SheetView _sprITRUTxPayment_Sheet1;

        private FpSpread _sprImmovableAsset;

        private SheetView _sprImmovableAsset_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprIncChargebleIT3;

        private FarPoint.Win.Spread.SheetView _sprIncChargebleIT3_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprLTCG;


        private FarPoint.Win.Spread.FpSpread _sprLTCGDeduct1;
        private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;

        private FpSpread _sprMinorIncome;

        private SheetView _sprMinorIncome_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSOther;

        private FarPoint.Win.Spread.SheetView _sprOSOther_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSPTISI;

        private FarPoint.Win.Spread.SheetView _sprOSPTISI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSSI;

        private FarPoint.Win.Spread.SheetView _sprOSSI_Sheet1;

        private FpSpread _sprOtherAllowanceDetails;

        private SheetView _sprOtherAllowanceDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOtherExemptDetails;

        private FarPoint.Win.Spread.SheetView _sprOtherExemptDetails_Sheet1;

        private FpSpread _sprPTI;

        private SheetView _sprPTI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSTCG;

        private FarPoint.Win.Spread.FpSpread _sprSTCG1;

        private FarPoint.Win.Spread.SheetView _sprSTCG1_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSTCG2;

        private FarPoint.Win.Spread.SheetView _sprSTCG2_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprSTCG_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSal172;

        private FarPoint.Win.Spread.FpSpread _sprSal173;

        private FarPoint.Win.Spread.FpSpread _sprSalary;

        private FarPoint.Win.Spread.SheetView _sprSalary_Sheet1;

        private FpSpread _sprSchAL17;

        private SheetView _sprSchAL17_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchAMTC;

        private FarPoint.Win.Spread.SheetView _sprSchAMTC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchdT;

        private FpSpread _sprSetOffCY;

        private SheetView _sprSetOffCY_Sheet1;

        private FpSpread _sprSetoffBfLosses;

        private SheetView _sprSetoffBfLosses_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTCS;

        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;

        private FpSpread _sprTDS16;

        private FarPoint.Win.Spread.FpSpread _sprTDS16A;

        private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;

        private SheetView _sprTDS16_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTenantDetails;

        private FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprUnlisted;

        private FarPoint.Win.Spread.SheetView _sprUnlisted_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprVDA;

        private FarPoint.Win.Spread.SheetView _sprVDA_Sheet1;

        /// <summary>
        /// Text-box backing fields. The boxes whose properties above wire handlers are swapped
        /// through those setters; the rest only hold the control.
        /// </summary>
        private TextBox _txt80CAllowable;

        private TextBox _txt80CAmt;

        private TextBox _txt80CCCAllowable;

        private TextBox _txt80CCCAmt;

        private TextBox _txt80CCD1BAllowable;

        private TextBox _txt80CCD1BAmt;

        private TextBox _txt80CCD1EmployeeAllowable;

        private TextBox _txt80CCD1EmployeeAmt;

        private TextBox _txt80CCD2EmployerAllowable;

        private TextBox _txt80CCD2EmployerAmt;

        private System.Windows.Forms.TextBox _txt80CCHAllowable;

        private System.Windows.Forms.TextBox _txt80CCHAmt;

        private TextBox _txt80DAllowable;

        private TextBox _txt80DAmt;

        private TextBox _txt80DDAllowable;

        private TextBox _txt80DDAmt;

        private TextBox _txt80DDBAllowable;

        private TextBox _txt80DDBAmt;

        private TextBox _txt80EAllowable;

        private TextBox _txt80EAmt;

        private global::System.Windows.Forms.TextBox _txt80EEAAllowable;

        private global::System.Windows.Forms.TextBox _txt80EEAAmt;

        private TextBox _txt80EEAllowable;

        private TextBox _txt80EEAmt;

        private global::System.Windows.Forms.TextBox _txt80EEBAllowable;

        private global::System.Windows.Forms.TextBox _txt80EEBAmt;

        private TextBox _txt80GAllowable;

        private TextBox _txt80GAmt;

        private TextBox _txt80GGAAllowable;

        private TextBox _txt80GGAAmt;

        private TextBox _txt80GGAllowable;

        private TextBox _txt80GGAmt;

        private TextBox _txt80GGCAllowable;

        private TextBox _txt80GGCAmt;

        private System.Windows.Forms.TextBox _txt80GGCCash;

        private System.Windows.Forms.TextBox _txt80GGCOther;

        private System.Windows.Forms.TextBox _txt80GGCTotal;

        private System.Windows.Forms.TextBox _txt80GGCeligibleamt;

        private TextBox _txt80QQBAllowable;

        private TextBox _txt80QQBAmt;

        private TextBox _txt80RRBAllowable;

        private TextBox _txt80RRBAmt;

        private TextBox _txt80TTAAllowable;

        private TextBox _txt80TTAAmt;

        private TextBox _txt80TTBAllowable;

        private TextBox _txt80TTBAmt;

        private TextBox _txt80UAllowable;

        private TextBox _txt80UAmt;

        private TextBox _txtAMTAdj;

        private TextBox _txtAMTJC;

        private TextBox _txtAMTTotAdj;

        private TextBox _txtAMTTotInc;

        private TextBox _txtAadharId;

        private TextBox _txtAcquisitionCost112A;

        private global::System.Windows.Forms.TextBox _txtAcquisitionCost115AD;

        private TextBox _txtAddress1;

        private TextBox _txtAddress2;

        private TextBox _txtAddress3;

        private TextBox _txtAddress4;

        private TextBox _txtAdvTaxPaid;

        private TextBox _txtAggregateIncome;

        private TextBox _txtAggregateLiability;

        private TextBox _txtAgriIncome;

        private TextBox _txtAmtDonationA;

        private TextBox _txtAmtDonationB;

        private TextBox _txtAmtDonationC;

        private TextBox _txtAmtDonationD;

        private System.Windows.Forms.TextBox _txtBTI3d;

        private System.Windows.Forms.TextBox _txtBTI3e;

        private TextBox _txtBalance112A;

        private global::System.Windows.Forms.TextBox _txtBalance115AD;

        private TextBox _txtBalanceAftSetOff;

        private System.Windows.Forms.TextBox _txtBalanceRaceHorseIncome;

        private TextBox _txtBalanceTotalIncome;

        private TextBox _txtBfLossesSetOff;

        private System.Windows.Forms.TextBox _txtCGC3;

        private TextBox _txtCGIncome;

        private TextBox _txtCashDonationA;

        private TextBox _txtCashDonationB;

        private TextBox _txtCashDonationC;

        private TextBox _txtCashDonationd;

        private TextBox _txtCity;

        private TextBox _txtCostAcqWithoutIndx112A;

        private global::System.Windows.Forms.TextBox _txtCostAcqWithoutIndx115AD;

        private System.Windows.Forms.TextBox _txtDINNo;

        private System.Windows.Forms.TextBox _txtDPIITRegNo;

        private TextBox _txtDeductionChapVIA;

        private System.Windows.Forms.TextBox _txtDeductionSec57RaceHorse;

        private TextBox _txtDeductions112A;

        private global::System.Windows.Forms.TextBox _txtDeductions115AD;

        private TextBox _txtDeemedSurcharge;

        private System.Windows.Forms.TextBox _txtDepreciationSec57;

        private global::System.Windows.Forms.TextBox _txtDiposited1Crore;

        private TextBox _txtDividendIncome;

        private TextBox _txtDividendOthThan22e;

        private System.Windows.Forms.TextBox _txtELgAmtDonationA;

        private System.Windows.Forms.TextBox _txtELgAmtDonationB;

        private System.Windows.Forms.TextBox _txtELgAmtDonationC;

        private System.Windows.Forms.TextBox _txtELgAmtDonationD;

        private TextBox _txtEduCess;

        private global::System.Windows.Forms.TextBox _txtElectric;

        private global::System.Windows.Forms.TextBox _txtEligibleAmountOfDedn;

        private TextBox _txtEmail1;

        private TextBox _txtEmail2;

        private TextBox _txtExpExclCnctTransfer112A;

        private global::System.Windows.Forms.TextBox _txtExpExclCnctTransfer115AD;

        private TextBox _txtExpenditureIncome;

        private System.Windows.Forms.TextBox _txtExpensesSec57;

        private global::System.Windows.Forms.TextBox _txtFMV112A;

        private global::System.Windows.Forms.TextBox _txtFMV115AD;

        private TextBox _txtFairMktValueCapAst112A;

        private global::System.Windows.Forms.TextBox _txtFairMktValueCapAst115AD;

        private TextBox _txtFamilyPension;

        private System.Windows.Forms.TextBox _txtFatherName;

        private TextBox _txtFirstName;

        private System.Windows.Forms.TextBox _txtFullName;

        private TextBox _txtGrossAgri;

        private TextBox _txtGrossTaxLiability;

        private TextBox _txtGrossTaxPayable;

        private TextBox _txtGrossTotalIncome;

        private TextBox _txtHPIncome;

        private global::System.Windows.Forms.TextBox _txtHlthInsPremParents;

        private global::System.Windows.Forms.TextBox _txtHlthInsPremParentsSrCtzn;

        private System.Windows.Forms.TextBox _txtHousePropIncome;

        private System.Windows.Forms.TextBox _txtISchEITotal;

        private TextBox _txtITRDetails;

        private TextBox _txtITRU140B;

        private TextBox _txtITRU140B2;

        private TextBox _txtITRU234F;

        private TextBox _txtITRUAck;

        private TextBox _txtITRUAddiTaxLia;

        private System.Windows.Forms.TextBox _txtITRUAdhaarId;

        private TextBox _txtITRUAdhaarNo;

        private TextBox _txtITRUAggTaxLiaRefundIssue;

        private TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private TextBox _txtITRUAmtPayable;

        private TextBox _txtITRUAmtPayableonLastValidRet;

        private System.Windows.Forms.TextBox _txtITRUAmtRefundable;

        private System.Windows.Forms.TextBox _txtITRUAssesseeName;

        private TextBox _txtITRUBP;

        private TextBox _txtITRUCG;

        private TextBox _txtITRUHP;

        private TextBox _txtITRUNetAmtPayable;

        private TextBox _txtITRUOS;

        private TextBox _txtITRURefundClaimed;

        private TextBox _txtITRURefundIssue;

        private TextBox _txtITRURegularSA;

        private TextBox _txtITRURelifamt;

        private System.Windows.Forms.TextBox _txtITRUSal;

        private TextBox _txtITRUTax140B;

        private TextBox _txtITRUTaxDue;

        private TextBox _txtITRUTotHead;

        private TextBox _txtITRUTotIncPartBTI;

        private TextBox _txtITRUtotInconLastValidRet;

        private TextBox _txtIncChargableSal;

        private TextBox _txtIncChrgAtSpecialRate;

        private TextBox _txtIncSplRate;

        private System.Windows.Forms.TextBox _txtIncomeFrmOthSrc;

        private System.Windows.Forms.TextBox _txtIncomeNotifiedPrYr89AOS;

        private TextBox _txtIncomePat;

        private TextBox _txtInt234A;

        private TextBox _txtInt234B;

        private TextBox _txtInt234C;

        private TextBox _txtInt234F;

        private TextBox _txtInterestExmptIncome;

        private TextBox _txtInterestIncome;

        private System.Windows.Forms.TextBox _txtLEINumber;

        private TextBox _txtLTCG;

        private TextBox _txtLTCG10Per;

        private TextBox _txtLTCG20Per;

        private TextBox _txtLTCGBeforelowerB1B2112A;

        private global::System.Windows.Forms.TextBox _txtLTCGBeforelowerB1B2115AD;

        private TextBox _txtLTCGNotChargeableTaxDTAA;

        private TextBox _txtLTCGSpecialRateDTAA;

        private TextBox _txtLTCGSpecialRateIndiaDTAA;

        private TextBox _txtLastName;

        private TextBox _txtLossesOfCrYear;

        private TextBox _txtLossesOfCurrentYear;

        private global::System.Windows.Forms.TextBox _txtMedicalExpParentsSrCtzn;

        private global::System.Windows.Forms.TextBox _txtMedicalExpSlfFamSrCtzn;

        private TextBox _txtMiddleName;

        private TextBox _txtMobileNo1;

        private TextBox _txtMobileNo2;

        private TextBox _txtMobileNoCountryCode1;

        private TextBox _txtMobileNoCountryCode2;

        private TextBox _txtNetTaxLiability;

        private TextBox _txtNonResPeriod;

        private TextBox _txtNonResTIN;

        private TextBox _txtNonResTIN2;

        private TextBox _txtNormalRateTax;

        private global::System.Windows.Forms.TextBox _txtNoticeNumber;

        private TextBox _txtOS68;

        private TextBox _txtOS69;

        private TextBox _txtOS69A;

        private TextBox _txtOS69B;

        private TextBox _txtOS69C;

        private TextBox _txtOS69D;

        private TextBox _txtOSDed58;

        private TextBox _txtOSDed58RaceHor;

        private TextBox _txtOSDed59;

        private TextBox _txtOSDed59RaceHor;

        private TextBox _txtOSOthers;

        private TextBox _txtOSPFAY;

        private TextBox _txtOSPFIncome;

        private TextBox _txtOSPFTax;

        private TextBox _txtOSPassInc;

        private TextBox _txtOSTaxRefund;

        private TextBox _txtOSTermDeposit;

        private TextBox _txtOSTot115BBE;

        private TextBox _txtOSTotSI;

        private TextBox _txtOS_SI_PassIncome;

        private TextBox _txtOSaggrtvaluewithoutcons562x;

        private TextBox _txtOSbnksaving;

        private TextBox _txtOSotherinterest;

        private TextBox _txtOthDonationA;

        private TextBox _txtOthDonationB;

        private TextBox _txtOthDonationC;

        private TextBox _txtOthDonationD;

        private TextBox _txtOtherExemptIncome;

        private TextBox _txtOtherGrossIncome;

        private TextBox _txtOtherIncome;

        private System.Windows.Forms.TextBox _txtOtherIncomeOthSource;

        private System.Windows.Forms.TextBox _txtOtherSourceIncome;

        private TextBox _txtPAN;

        private TextBox _txtPIN;

        private System.Windows.Forms.TextBox _txtPanofStartUp;

        private global::System.Windows.Forms.TextBox _txtParents;

        private global::System.Windows.Forms.TextBox _txtParentsSeniorCitizen;

        private TextBox _txtPhoneNo;

        private global::System.Windows.Forms.TextBox _txtPrevHlthChckUpParents;

        private global::System.Windows.Forms.TextBox _txtPrevHlthChckUpParentsSrCtzn;

        private TextBox _txtRaceHorseIncome;

        private TextBox _txtRebate;

        private TextBox _txtReceiptNo;

        private System.Windows.Forms.TextBox _txtReceiptRaceHorse;

        private TextBox _txtRefund;

        private TextBox _txtRelief89;

        private TextBox _txtRelief90;

        private TextBox _txtRelief91;

        private System.Windows.Forms.TextBox _txtRentUnrealised;

        private System.Windows.Forms.TextBox _txtRentalIncome;

        private global::System.Windows.Forms.TextBox _txtReprAadhar;

        private TextBox _txtReprAddress;

        private TextBox _txtReprName;

        private System.Windows.Forms.TextBox _txtSATaxPaid;

        private TextBox _txtSIincTot;

        private TextBox _txtSTCG15Per;

        private TextBox _txtSTCG30Per;

        private TextBox _txtSTCGNotChargeableToTaxDTAA;

        private TextBox _txtSTCGSpecialRateDTAA;

        private TextBox _txtSTCGSpecialRateIndiaDTAA;

        private TextBox _txtSTDCode;

        private TextBox _txtSalIncome;

        private System.Windows.Forms.TextBox _txtSalaryIncome;

        private TextBox _txtSaleValue112A;

        private global::System.Windows.Forms.TextBox _txtSaleValue115AD;

        private TextBox _txtSchPTIIncome;

        private TextBox _txtSchPTITDS;

        private TextBox _txtSchSITotalIncome;

        private System.Windows.Forms.TextBox _txtSchdSITotal;

        private TextBox _txtScheduleAL;

        private System.Windows.Forms.TextBox _txtSec562XII;

        private System.Windows.Forms.TextBox _txtSec562XIII;

        private global::System.Windows.Forms.TextBox _txtSelfAndFamily;

        private global::System.Windows.Forms.TextBox _txtSelfAndFamilySeniorCitizen;

        private TextBox _txtSplIncome;

        private TextBox _txtSplRateTax;

        private TextBox _txtSurcharge25per;

        private System.Windows.Forms.TextBox _txtTDS16A;

        private TextBox _txtTDSPaid;

        private TextBox _txtTI115JC;

        private System.Windows.Forms.TextBox _txtTRPAmount;

        private System.Windows.Forms.TextBox _txtTRPIDNo;

        private System.Windows.Forms.TextBox _txtTRPName;

        private System.Windows.Forms.TextBox _txtTaxDeferredPayableCY;

        private TextBox _txtTaxPaid115JD;

        private TextBox _txtTaxPayable;

        private TextBox _txtTaxPayable115JD;

        private TextBox _txtTaxPayableOnTotalIncome;

        private System.Windows.Forms.TextBox _txtTaxesPaidToLA;

        private TextBox _txtTot562x;

        private System.Windows.Forms.TextBox _txtTotIncDTAAppl;

        private System.Windows.Forms.TextBox _txtTotIncDTANotAppl;

        private TextBox _txtTotSurcharge;

        private TextBox _txtTotal;

        private System.Windows.Forms.TextBox _txtTotal30Perct;

        private TextBox _txtTotalAdvanceTax;

        private System.Windows.Forms.TextBox _txtTotalAnnualLetableValue;

        private System.Windows.Forms.TextBox _txtTotalBPlusC;

        private System.Windows.Forms.TextBox _txtTotalBalance;

        private TextBox _txtTotalCG;

        private TextBox _txtTotalCashDonat80G;

        private TextBox _txtTotalDeductClaim;

        private TextBox _txtTotalDeduction;

        private TextBox _txtTotalDeduction115F;

        private TextBox _txtTotalDeduction54;

        private TextBox _txtTotalDeduction54B;

        private TextBox _txtTotalDeduction54EC;

        private TextBox _txtTotalDeduction54F;

        private TextBox _txtTotalDeductionAllowable;

        private TextBox _txtTotalDonations;

        private TextBox _txtTotalElgDonation;

        private System.Windows.Forms.TextBox _txtTotalHPIncome;

        private System.Windows.Forms.TextBox _txtTotalHousePropIncome;

        private TextBox _txtTotalInterest;

        private System.Windows.Forms.TextBox _txtTotalInterestPayable;

        private TextBox _txtTotalLTCG;

        private TextBox _txtTotalOthDonat80G;

        private TextBox _txtTotalOtherAllowance;

        private TextBox _txtTotalOtherSourceIncome;

        private TextBox _txtTotalRelief;

        private TextBox _txtTotalSTCG;

        private TextBox _txtTotalSTCGDTAA;

        private System.Windows.Forms.TextBox _txtTotalSec57;

        private TextBox _txtTotalTDS16;

        private System.Windows.Forms.TextBox _txtTotalTaxAttributedAmt;

        private TextBox _txtTotalTaxesPaid;

        private System.Windows.Forms.TextBox _txtTotalVDA;

        private global::System.Windows.Forms.TextBox _txtTravelExpenses;

        private TextBox _txtUnabsorbedAgriIncome;

        private System.Windows.Forms.TextBox _txtVerPlace;

        private System.Windows.Forms.TextBox _txtVerificationPAN;

        private TextBox _txtWinningFromLotteries;

        private System.Windows.Forms.TextBox _txtWinningonlinegame;

        private TextBox _txtZipCode;

        private TextBox _txtanyotherpropinadeqcons562x;

        private TextBox _txtanyotherpropwithoutcons562x;

        private TextBox _txtdeemedEducation;

        private TextBox _txtdeemedTax;

        private TextBox _txtimmovpropinadeqcons562x;

        private TextBox _txtimmovpropwithoutcons562x;

        private System.Windows.Forms.TextBox _txtsebiRegnNo;

        private System.Windows.Forms.TextBox _txttotVDA;



        /// <summary>
        /// blnLoadFormITR is raised during frmITR2_Load until the data is in.
        /// </summary>
        private bool blnLoadFormITR;
        /// <summary>
        /// Starts false and is set from NewTaxRegimeInc on load; the 234F warning chooses its
        /// income threshold from it.
        /// </summary>
        private bool blnNewTaxRegime = false;
        /// <summary>
        /// Set when the DonotOpenAck option reads True.
        /// </summary>
        private bool blnNonAck;
        /// <summary>
        /// Set true by PicSave_Click and false by PicGenerateJson_Click.
        /// </summary>
        private bool blnSaveReturn;
        private double dblDTAAInc;
        private double dblDTAATax;
        private double dblDividendIncome115A1AA;

        private double dblDividendIncome115AC1B;

        private double dblDividendIncome115ACA1A;

        private double dblDividendIncome115AD1I;

        /// <summary>
        /// dt1 is replaced by the acknowledgement query during load and disposed there.
        /// </summary>
        System.Data.DataTable dt1 = new System.Data.DataTable();
        /// <summary>
        /// Empty until load fills it. Reading row 0 for the file name throws
        /// IndexOutOfRangeException when the table has no rows.
        /// </summary>
        System.Data.DataTable dtAssesseeInfo = new System.Data.DataTable();
        private System.Data.DataTable dtESOP;
        private System.Data.DataTable dtLTCG_Improve;
        private System.Data.DataTable dtSal_89A;

        /// <summary>
        /// Holds this assessee's TaxDetails rows for the year, read during load.
        /// </summary>
        System.Data.DataTable dtTaxDetails;

        short intM;
        /// <summary>
        /// strAckNo and strAckDate hold the acknowledgement of the last Original row found at load.
        /// </summary>
        private string strAckDate;
        private string strAckNo;
        /// <summary>
        /// Set to ITR-2 at load; every saved file name starts with it.
        /// </summary>
        private string strITRName;
        /// <summary>
        /// The interest-date warning uses this value only when it reads as a date.
        /// </summary>
        private string strVerDate;

        /// <summary>
        /// Holds the path of the e-return that was loaded.
        /// </summary>
        private string streReturnFile;
 // time 143(1) pre fill
        private string streReturnFileDefective;
        /// <summary>
        /// Holds the pre-filled return used at the time of 143(1).
        /// </summary>
        private string streReturnFileIntimation;
 // E-return LOADED
        private string streReturnFileRevised;
        /// <summary>
        /// Taken from eFilePwd at load if still empty, and passed to the upload and the browser
        /// form.
        /// </summary>
        private string strefilingPwd;
    }
}
