using Application = System.Windows.Forms.Application;
using BriteRex.API21;
using BriteRex;
using DocumentFormat.OpenXml.Drawing;
using ElveTra.My;
using ElveTra;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.ApplicationServices;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium;
using Syncfusion.Compression.Zip;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocIORenderer;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Office2007PptxParser.Implementation;
using Syncfusion.Pdf;
using Syncfusion.Windows.Forms.Diagram;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Data;
using System.Diagnostics;
using System.Drawing.Drawing2D;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Net.Sockets;
using System.Net;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;
using static BriteRex.API21.ITR7U_24MainJson;

// Members that the files of frmITR5_26 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR5_26
    {

        /// <summary>
        /// Builds the ITR-5U acknowledgement by filling each named bookmark of a Word template with
        /// text from the form, then saves it and shows it as PDF or as Word. Every InsertText
        /// writes at the bookmark the navigator last moved to, so each MoveToBookmark/InsertText
        /// pair must stay together. Any exception, from opening the template through the host-name
        /// lookup to the save, goes to the single catch at the end, and the steps after the failing
        /// one do not run.
        /// </summary>
        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            try
            {
                // Only an empty PAN is refused. The PAN names the saved file, so without this
                // check the file name would start straight with the year.
                if (txtPAN.Text == "")
                {
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
                    return;
                }

                // The wait cursor is set only after the PAN check, so the early return above
                // leaves the cursor as it was.
                this.Cursor = Cursors.WaitCursor;

                // The template is opened from the program folder as DOCX. If it is missing, the
                // catch below logs the error and the wait cursor stays on.
                WordDocument wordDocument = new WordDocument(Application.StartupPath + @"\Report\Acknowledgement20U", FormatType.Docx);
                // The navigator holds a current position inside the loaded document. Each
                // MoveToBookmark call below moves that position, and the InsertText that follows
                // writes there.
                BookmarksNavigator Navigator = new BookmarksNavigator(wordDocument);
                // A single character format object is built once and applied to almost every
                // inserted run: bold, 11 point, Times New Roman. Changing a property here changes
                // the look of every field that applies it.
                var characterFormat = new WCharacterFormat(wordDocument);

                characterFormat.Bold = true;
                characterFormat.FontSize = 11f;
                characterFormat.FontName = "Times New Roman";
                // Leading and trailing spaces are trimmed from the shared year string before it is
                // inserted.
                Navigator.MoveToBookmark("AY");
                Navigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(characterFormat);
                // The FY bookmark gets the same assessment-year text as AY; no separate
                // financial-year value is derived here.
                Navigator.MoveToBookmark("FY");
                Navigator.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(characterFormat);
                // The organisation name fills both the received-with-thanks bookmark and the
                // LastName bookmark. Only this first copy is trimmed, so a name typed with a
                // trailing space keeps that space in the LastName field.
                Navigator.MoveToBookmark("ReceivedWithanks");
                Navigator.InsertText(Strings.Trim(txtOrgName.Text)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("LastName");
                Navigator.InsertText(txtOrgName.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("FormNumber");
                // The form number goes in without the bold character format the other bookmarks
                // get.
                Navigator.InsertText("ITR-5U");
                // Status and the filing section come from the combo boxes' displayed Text, so a
                // combo with no selection inserts whatever its edit portion holds, which can be
                // empty.
                Navigator.MoveToBookmark("Status");
                Navigator.InsertText(cboStatus.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("filed_us");
                Navigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(characterFormat);
                // The eAckNo bookmark takes txtITRUAck as typed. txtITRUAck_TextChanged further
                // down also copies this same text into txtReceiptNo.
                Navigator.MoveToBookmark("eAckNo");
                Navigator.InsertText(txtITRUAck.Text).ApplyCharacterFormat(characterFormat);
                // The PAN is split one character per bookmark. Strings.Mid returns an empty string
                // past the end of the text, so a PAN shorter than 10 leaves the trailing boxes
                // blank instead of throwing.
                Navigator.MoveToBookmark("PAN1");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 1, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN2");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 2, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN3");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 3, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN4");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 4, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN5");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 5, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN6");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 6, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN7");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 7, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN8");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 8, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN9");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 9, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PAN10");
                Navigator.InsertText(Strings.Mid(txtPAN.Text, 10, 1)).ApplyCharacterFormat(characterFormat);
                // The four address lines, city, state and country go in untrimmed, one per
                // bookmark, as the controls hold them.
                Navigator.MoveToBookmark("FlatDoorBuilding");
                Navigator.InsertText(txtAddress1.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("NameOfPremises");
                Navigator.InsertText(txtAddress2.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("RoadStreet");
                Navigator.InsertText(txtAddress3.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("AreaLocality");
                Navigator.InsertText(txtAddress4.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("TownCity");
                Navigator.InsertText(txtCity.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("State");
                Navigator.InsertText(cboState.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Country");
                Navigator.InsertText(cboCountry.Text).ApplyCharacterFormat(characterFormat);
                // The PIN is split the same way over six boxes, and a short PIN leaves the tail
                // empty.
                Navigator.MoveToBookmark("PIN1");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 1, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN2");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 2, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN3");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 3, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN4");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 4, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN5");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 5, 1)).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("PIN6");
                Navigator.InsertText(Strings.Mid(txtPIN.Text, 6, 1)).ApplyCharacterFormat(characterFormat);
                // ipAddress starts empty so that the IPAddress bookmark still receives a string
                // when the host has no IPv4 entry.
                string ipAddress = string.Empty;
                // GetHostName gives the local machine's name, and GetHostEntry resolves it. A
                // lookup failure throws and jumps to the catch before the document is saved.
                var strHostName = Dns.GetHostName();
                // Only IPv4 addresses are kept, and each one overwrites the one before, so the
                // last IPv4 address in the host list is printed. With none, the bookmark gets an
                // empty string.
                foreach (var ip in Dns.GetHostEntry(strHostName).AddressList)
                {
                    if (ip.AddressFamily == AddressFamily.InterNetwork)
                    {
                        ipAddress = ip.ToString();
                    }
                }

                // The acknowledgement date is the masked date box's Text. With a MaskedTextBox's
                // default text format, that includes the mask's literal characters, such as
                // separators.
                Navigator.MoveToBookmark("AckDate");
                Navigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("IPAddress");
                Navigator.InsertText(ipAddress).ApplyCharacterFormat(characterFormat);
                // The verifying PAN comes from txtVerificationPAN, a separate box from txtPAN,
                // which supplies the split PAN boxes and the file name.
                Navigator.MoveToBookmark("AckPan");
                Navigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("VerifiedPerson");
                Navigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterFormat);
                // Total income and the income of the last valid return go in exactly as typed,
                // unlike the Ack1e, Ack1g and Ack1h amounts below.
                Navigator.MoveToBookmark("Ack1b");
                Navigator.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1b1");
                Navigator.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1e");
                // Conversion.Val turns the formatted amount into a number, so an empty box prints
                // "0" and digits stop at the first character Val cannot read. The Ack1b, Ack1f and
                // Ack1i boxes go in as typed, without this.
                string strAggTaxLiaRefund = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text));
                Navigator.InsertText(strAggTaxLiaRefund).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1f");
                Navigator.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1g");
                // The same Val step is used for net amount payable. A box holding "17500" prints
                // "17500", but one holding "17,500" prints "17" because Val stops at the comma.
                string strNetAmtPayable = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text));
                Navigator.InsertText(strNetAmtPayable).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1h");
                // The same conversion is used for the 140B amount, so an empty box prints "0".
                string strTax140B = Conversions.ToString(Conversion.Val(txtITRUTax140B.Text));
                Navigator.InsertText(strTax140B).ApplyCharacterFormat(characterFormat);
                Navigator.MoveToBookmark("Ack1i");
                // Tax due goes in as txtITRUTax140B_TextChanged last wrote it, which is already a
                // plain number, or "0" when the payment exceeds the net amount.
                Navigator.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(characterFormat);

                // The file name is PAN + first four characters of strAY + "_ITR5U_Ack.docx". The
                // same path is built again below and must stay identical, or the PDF conversion or
                // the open step will miss the saved file.
                wordDocument.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR5U_Ack.docx");

                // The chkPDF check box picks the output. When checked, the base path goes to
                // ConvertPDF; when unchecked, the saved .docx is opened directly.
                if (chkPDF.Checked == true)
                {
                    // ConvertPDF takes the path without ".docx"; the Word branch opens the full
                    // .docx name.
                    TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR5U_Ack");
                }
                else
                {
                    // Process.Start with a document path opens it through the file's registered
                    // Windows association. With no association for .docx it throws, and the catch
                    // logs the error after the file has already been saved.
                    System.Diagnostics.Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR5U_Ack.docx");
                }

                // Reached only on success. The catch blocks here do not restore the cursor.
                this.Cursor = Cursors.Default;
            }
            catch (Exception ex)
            {
                // This tag names frmITR5, not this form, and is what the error log will show.
                string strProcName = "frmITR5 - PicNonEReturnAckno_Click";
                // LogError takes its tag by reference, so the tag is held in a local string rather
                // than passed as a literal.
                ClsError.LogError(ref strProcName);
                // ReportErrors follows the log step. The method then returns, with the document
                // saved or not depending on which step failed.
                ClsError.ReportErrors();
            }
        }
        /// <summary>
        /// These are the backing fields for the form's controls, and each one is null until
        /// assigned. Where this file declares a property of the same name without the underscore,
        /// that property is the accessor. For the properties that wire events, it is the only path
        /// that keeps the handler attached.
        /// </summary>
        private System.Windows.Forms.CheckBox _ChkEdit;

        private CheckBox _ChkManual;

        private CheckBox _ChkuploadITR;

        /// <summary>
        /// Numbered combo-box fields, stored with no wiring in this file.
        /// </summary>
        private System.Windows.Forms.ComboBox _ComboBox1;

        private System.Windows.Forms.ComboBox _ComboBox10;

        private System.Windows.Forms.ComboBox _ComboBox11;

        private System.Windows.Forms.ComboBox _ComboBox12;

        private System.Windows.Forms.ComboBox _ComboBox13;

        private System.Windows.Forms.ComboBox _ComboBox14;

        private System.Windows.Forms.ComboBox _ComboBox15;

        private System.Windows.Forms.ComboBox _ComboBox16;

        /// <summary>
        /// Context menu and spread fields. Nothing in this file attaches handlers to them.
        /// </summary>
        private System.Windows.Forms.ContextMenuStrip _ContextMenuStrip2;

        private FarPoint.Win.Spread.FpSpread _FpSpread10;

        /// <summary>
        /// Numbered label fields. Only some of them, such as Label1, Label109 and Label113, have a
        /// property further down, and those properties only store and return the field.
        /// </summary>
        private System.Windows.Forms.Label _Label1;

        private Label _Label100;

        private System.Windows.Forms.Label _Label101;

        private Label _Label102;

        private Label _Label104;

        private Label _Label106;

        private Label _Label108;

        private System.Windows.Forms.Label _Label109;

        private Label _Label111;

        private System.Windows.Forms.Label _Label112;

        private System.Windows.Forms.Label _Label113;

        private System.Windows.Forms.Label _Label114;

        private System.Windows.Forms.Label _Label124;

        private System.Windows.Forms.Label _Label125;

        private System.Windows.Forms.Label _Label126;

        private System.Windows.Forms.Label _Label127;

        private Label _Label128;

        private Label _Label129;

        private System.Windows.Forms.Label _Label130;

        private System.Windows.Forms.Label _Label131;

        private Label _Label133;

        private Label _Label134;

        private Label _Label135;

        private Label _Label136;

        private Label _Label137;

        private System.Windows.Forms.Label _Label138;

        private Label _Label140;

        private Label _Label141;

        private System.Windows.Forms.Label _Label144;

        private System.Windows.Forms.Label _Label145;

        private System.Windows.Forms.Label _Label146;

        private System.Windows.Forms.Label _Label147;

        private System.Windows.Forms.Label _Label148;

        private System.Windows.Forms.Label _Label149;

        private System.Windows.Forms.Label _Label150;

        private System.Windows.Forms.Label _Label151;

        private System.Windows.Forms.Label _Label152;

        private System.Windows.Forms.Label _Label153;

        private System.Windows.Forms.Label _Label154;

        private System.Windows.Forms.Label _Label156;

        private System.Windows.Forms.Label _Label157;

        private System.Windows.Forms.Label _Label158;

        private System.Windows.Forms.Label _Label159;

        private Label _Label162;

        private System.Windows.Forms.Label _Label164;

        private System.Windows.Forms.Label _Label165;

        private System.Windows.Forms.Label _Label166;

        private Label _Label169;

        private Label _Label170;

        private System.Windows.Forms.Label _Label172;

        private System.Windows.Forms.Label _Label173;

        private System.Windows.Forms.Label _Label174;

        private System.Windows.Forms.Label _Label175;

        private Label _Label177;

        private System.Windows.Forms.Label _Label180;

        private System.Windows.Forms.Label _Label181;

        private System.Windows.Forms.Label _Label182;

        private System.Windows.Forms.Label _Label183;

        private System.Windows.Forms.Label _Label184;

        private System.Windows.Forms.Label _Label185;

        private System.Windows.Forms.Label _Label186;

        private System.Windows.Forms.Label _Label187;

        private System.Windows.Forms.Label _Label188;

        private System.Windows.Forms.Label _Label189;

        private System.Windows.Forms.Label _Label190;

        private Label _Label191;

        private Label _Label192;

        private System.Windows.Forms.Label _Label193;

        private System.Windows.Forms.Label _Label194;

        private System.Windows.Forms.Label _Label195;

        private System.Windows.Forms.Label _Label196;

        private System.Windows.Forms.Label _Label197;

        private System.Windows.Forms.Label _Label198;

        private System.Windows.Forms.Label _Label199;

        private Label _Label2;

        private System.Windows.Forms.Label _Label200;

        private System.Windows.Forms.Label _Label201;

        private System.Windows.Forms.Label _Label203;

        private Label _Label205;

        private Label _Label206;

        private Label _Label208;

        private Label _Label210;

        private Label _Label211;

        private System.Windows.Forms.Label _Label212;

        private System.Windows.Forms.Label _Label213;

        private System.Windows.Forms.Label _Label214;

        private System.Windows.Forms.Label _Label215;

        private System.Windows.Forms.Label _Label218;

        private System.Windows.Forms.Label _Label219;

        private System.Windows.Forms.Label _Label22;

        private System.Windows.Forms.Label _Label220;

        private System.Windows.Forms.Label _Label221;

        private System.Windows.Forms.Label _Label223;

        private System.Windows.Forms.Label _Label224;

        private System.Windows.Forms.Label _Label225;

        private System.Windows.Forms.Label _Label226;

        private System.Windows.Forms.Label _Label229;

        private System.Windows.Forms.Label _Label23;

        private System.Windows.Forms.Label _Label230;

        private System.Windows.Forms.Label _Label232;

        private System.Windows.Forms.Label _Label233;

        private System.Windows.Forms.Label _Label234;

        private Label _Label235;

        private Label _Label236;

        private Label _Label237;

        private Label _Label239;

        private System.Windows.Forms.Label _Label24;

        private Label _Label241;

        private Label _Label242;

        private Label _Label243;

        private Label _Label244;

        private System.Windows.Forms.Label _Label25;

        private System.Windows.Forms.Label _Label252;

        private Label _Label256;

        private System.Windows.Forms.Label _Label258;

        private System.Windows.Forms.Label _Label259;

        private System.Windows.Forms.Label _Label26;

        private System.Windows.Forms.Label _Label260;

        private System.Windows.Forms.Label _Label261;

        private System.Windows.Forms.Label _Label265;

        private Label _Label266;

        private System.Windows.Forms.Label _Label267;

        private Label _Label268;

        private System.Windows.Forms.Label _Label27;

        private Label _Label270;

        private Label _Label271;

        private Label _Label272;

        private Label _Label273;

        private Label _Label274;

        private Label _Label275;

        private Label _Label276;

        private System.Windows.Forms.Label _Label277;

        private System.Windows.Forms.Label _Label278;

        private Label _Label279;

        private System.Windows.Forms.Label _Label28;

        private Label _Label280;

        private Label _Label281;

        private Label _Label282;

        private Label _Label283;

        private Label _Label284;

        private Label _Label286;

        private Label _Label287;

        private System.Windows.Forms.Label _Label288;

        private Label _Label289;

        private System.Windows.Forms.Label _Label29;

        private System.Windows.Forms.Label _Label291;

        private Label _Label293;

        private Label _Label294;

        private Label _Label295;

        private Label _Label296;

        private Label _Label299;

        private System.Windows.Forms.Label _Label3;

        private Label _Label300;

        private Label _Label301;

        private Label _Label302;

        private Label _Label303;

        private Label _Label304;

        private Label _Label305;

        private Label _Label306;

        private System.Windows.Forms.Label _Label307;

        private System.Windows.Forms.Label _Label308;

        private System.Windows.Forms.Label _Label309;

        private System.Windows.Forms.Label _Label310;

        private System.Windows.Forms.Label _Label311;

        private System.Windows.Forms.Label _Label312;

        private System.Windows.Forms.Label _Label313;

        private System.Windows.Forms.Label _Label314;

        private System.Windows.Forms.Label _Label315;

        private System.Windows.Forms.Label _Label316;

        private System.Windows.Forms.Label _Label317;

        private System.Windows.Forms.Label _Label318;

        private System.Windows.Forms.Label _Label319;

        private System.Windows.Forms.Label _Label320;

        private System.Windows.Forms.Label _Label321;

        private System.Windows.Forms.Label _Label322;

        private System.Windows.Forms.Label _Label323;

        private System.Windows.Forms.Label _Label324;

        private System.Windows.Forms.Label _Label325;

        private System.Windows.Forms.Label _Label326;

        private System.Windows.Forms.Label _Label327;

        private System.Windows.Forms.Label _Label328;

        private System.Windows.Forms.Label _Label329;

        private System.Windows.Forms.Label _Label33;

        private System.Windows.Forms.Label _Label330;

        private System.Windows.Forms.Label _Label331;

        private System.Windows.Forms.Label _Label332;

        private System.Windows.Forms.Label _Label333;

        private System.Windows.Forms.Label _Label334;

        private System.Windows.Forms.Label _Label335;

        private System.Windows.Forms.Label _Label336;

        private System.Windows.Forms.Label _Label337;

        private System.Windows.Forms.Label _Label338;

        private System.Windows.Forms.Label _Label339;

        private System.Windows.Forms.Label _Label340;

        private System.Windows.Forms.Label _Label341;

        private System.Windows.Forms.Label _Label342;

        private System.Windows.Forms.Label _Label343;

        private System.Windows.Forms.Label _Label344;

        private System.Windows.Forms.Label _Label345;

        private System.Windows.Forms.Label _Label346;

        private System.Windows.Forms.Label _Label347;

        private System.Windows.Forms.Label _Label348;

        private Label _Label349;

        private Label _Label351;

        private Label _Label353;

        private Label _Label355;

        private Label _Label356;

        private Label _Label357;

        private Label _Label359;

        private Label _Label365;

        private System.Windows.Forms.Label _Label367;

        private Label _Label379;

        private Label _Label380;

        private Label _Label381;

        private Label _Label382;

        private Label _Label383;

        private Label _Label386;

        private System.Windows.Forms.Label _Label387;

        private Label _Label391;

        private Label _Label392;

        private Label _Label395;

        private Label _Label396;

        private System.Windows.Forms.Label _Label4;

        private Label _Label402;

        private Label _Label403;

        private Label _Label404;

        private Label _Label405;

        private Label _Label406;

        private Label _Label407;

        private Label _Label408;

        private Label _Label409;

        private Label _Label410;

        private System.Windows.Forms.Label _Label411;

        private System.Windows.Forms.Label _Label412;

        private System.Windows.Forms.Label _Label413;

        private System.Windows.Forms.Label _Label415;

        private System.Windows.Forms.Label _Label416;

        private System.Windows.Forms.Label _Label417;

        private System.Windows.Forms.Label _Label418;

        private Label _Label419;

        private System.Windows.Forms.Label _Label420;

        private System.Windows.Forms.Label _Label421;

        private System.Windows.Forms.Label _Label422;

        private System.Windows.Forms.Label _Label423;

        private System.Windows.Forms.Label _Label424;

        private System.Windows.Forms.Label _Label425;

        private Label _Label426;

        private Label _Label427;

        private System.Windows.Forms.Label _Label428;

        private System.Windows.Forms.Label _Label429;

        private System.Windows.Forms.Label _Label430;

        private System.Windows.Forms.Label _Label431;

        private Label _Label433;

        private System.Windows.Forms.Label _Label434;

        private Label _Label448;

        private Label _Label453;

        private Label _Label454;

        private Label _Label455;

        private Label _Label456;

        private Label _Label457;

        private Label _Label460;

        private Label _Label461;

        private Label _Label462;

        private Label _Label463;

        private Label _Label464;

        private Label _Label465;

        private Label _Label466;

        private Label _Label467;

        private Label _Label468;

        private Label _Label469;

        private Label _Label470;

        private Label _Label471;

        private Label _Label472;

        private Label _Label473;

        private Label _Label497;

        private Label _Label498;

        private Label _Label499;

        private System.Windows.Forms.Label _Label5;

        private Label _Label518;

        private Label _Label519;

        private Label _Label521;

        private Label _Label522;

        private Label _Label523;

        private Label _Label524;

        private Label _Label525;

        private Label _Label526;

        private Label _Label527;

        private Label _Label528;

        private Label _Label529;

        private Label _Label530;

        private Label _Label531;

        private Label _Label532;

        private Label _Label533;

        private Label _Label534;

        private Label _Label535;

        private Label _Label536;

        private Label _Label537;

        private Label _Label538;

        private Label _Label539;

        private Label _Label540;

        private Label _Label541;

        private Label _Label542;

        private Label _Label543;

        private Label _Label544;

        private Label _Label545;

        private Label _Label546;

        private Label _Label547;

        private Label _Label548;

        private Label _Label549;

        private Label _Label550;

        private Label _Label551;

        private Label _Label552;

        private Label _Label553;

        private Label _Label554;

        private Label _Label555;

        private Label _Label556;

        private System.Windows.Forms.Label _Label557;

        private System.Windows.Forms.Label _Label558;

        private System.Windows.Forms.Label _Label559;

        private Label _Label560;

        private System.Windows.Forms.Label _Label561;

        private System.Windows.Forms.Label _Label562;

        private System.Windows.Forms.Label _Label563;

        private System.Windows.Forms.Label _Label565;

        private System.Windows.Forms.Label _Label566;

        private Label _Label568;

        private Label _Label574;

        private Label _Label575;

        private Label _Label582;

        private Label _Label583;

        private Label _Label584;

        private Label _Label585;

        private Label _Label586;

        private Label _Label587;

        private Label _Label588;

        private Label _Label589;

        private Label _Label590;

        private Label _Label591;

        private Label _Label592;

        private System.Windows.Forms.Label _Label6;

        private Label _Label62;

        private Label _Label63;

        private Label _Label64;

        private Label _Label65;

        private System.Windows.Forms.Label _Label67;

        private Label _Label68;

        private Label _Label69;

        private System.Windows.Forms.Label _Label70;

        private Label _Label71;

        private Label _Label72;

        private System.Windows.Forms.Label _Label73;

        private System.Windows.Forms.Label _Label74;

        private System.Windows.Forms.Label _Label76;

        private Label _Label78;

        private Label _Label79;

        private System.Windows.Forms.Label _Label8;

        private Label _Label81;

        private Label _Label82;

        private Label _Label83;

        private Label _Label84;

        private Label _Label85;

        private Label _Label86;

        private Label _Label87;

        private System.Windows.Forms.Label _Label88;

        private Label _Label89;

        private System.Windows.Forms.Label _Label9;

        private Label _Label96;

        private Label _Label97;

        private System.Windows.Forms.Label _Label98;

        private Label _Label99;

        /// <summary>
        /// Link-label fields. No handler for them is wired in this file.
        /// </summary>
        private LinkLabel _LinkLabel1;

        private LinkLabel _LinkRefBFLA;

        /// <summary>
        /// Numbered masked text boxes. As MaskedTextBoxes, their Text goes through the control's
        /// mask when read or written.
        /// </summary>
        private System.Windows.Forms.MaskedTextBox _MaskedTextBox1;

        private System.Windows.Forms.MaskedTextBox _MaskedTextBox2;

        private System.Windows.Forms.MaskedTextBox _MaskedTextBox3;

        private System.Windows.Forms.MaskedTextBox _MaskedTextBox4;

        private System.Windows.Forms.MaskedTextBox _MaskedTextBox5;

        private System.Windows.Forms.MaskedTextBox _MaskedTextBox6;

        private Panel _Panel1;

        /// <summary>
        /// Picture-box fields. The click handlers in this file, PicNonEReturnAckno_Click,
        /// PicPreview_Click and PicPrint_Click, share their name stems with three of them.
        /// </summary>
        private PictureBox _PicDSC;

        private PictureBox _PicFillFrmComputation;

        private PictureBox _PicGenerateJson;

        private PictureBox _PicImportJson;

        private System.Windows.Forms.PictureBox _PicNonEReturnAckno;

        private PictureBox _PicPreview;

        private PictureBox _PicPrint;

        private PictureBox _PicSave;

        private PictureBox _PicUploadReturn;

        private PictureBox _PicValidateData;

        /// <summary>
        /// Panel, radio-button and tab fields that group the form's pages. They have no event
        /// wiring here.
        /// </summary>
        private Panel _PnlTaxRegime;

        private System.Windows.Forms.RadioButton _RadioButton3;

        private System.Windows.Forms.RadioButton _RadioButton4;

        private System.Windows.Forms.RadioButton _RadioButton5;

        private System.Windows.Forms.RadioButton _RadioButton6;

        /// <summary>
        /// Tab control and tab pages. Properties for some pages appear further down and store the
        /// page with no other action.
        /// </summary>
        private TabControl _TabControl1;

        private TabPage _TabPage1;

        private System.Windows.Forms.TabPage _TabPage10;

        private System.Windows.Forms.TabPage _TabPage11;

        private System.Windows.Forms.TabPage _TabPage12;

        private System.Windows.Forms.TabPage _TabPage13;

        private System.Windows.Forms.TabPage _TabPage14;

        private TabPage _TabPage15;

        private TabPage _TabPage16;

        private TabPage _TabPage17;

        private System.Windows.Forms.TabPage _TabPage18;

        private System.Windows.Forms.TabPage _TabPage19;

        private TabPage _TabPage2;

        private TabPage _TabPage20;

        private System.Windows.Forms.TabPage _TabPage21;

        private TabPage _TabPage22;

        private TabPage _TabPage23;

        private TabPage _TabPage24;

        private TabPage _TabPage25;

        private TabPage _TabPage26;

        private TabPage _TabPage27;

        private System.Windows.Forms.TabPage _TabPage29;

        private System.Windows.Forms.TabPage _TabPage30;

        private TabPage _TabPage4;

        private TabPage _TabPage5;

        private TabPage _TabPage7;

        private TabPage _TabPage8;

        private TabPage _TabPage9;

        /// <summary>
        /// A text box and a tooltip, both stored without wiring.
        /// </summary>
        private System.Windows.Forms.TextBox _TextBox3;

        private System.Windows.Forms.ToolTip _ToolTip2;

        /// <summary>
        /// Button fields for the ITR details, next/previous and tenant details actions. No click
        /// handler for them is in this file.
        /// </summary>
        private System.Windows.Forms.Button _btnITRDetails;

        private System.Windows.Forms.Button _btnNext;

        private System.Windows.Forms.Button _btnPrev;

        private System.Windows.Forms.Button _btnTenantDetails;

        /// <summary>
        /// Combo-box fields. In this file, only cboStatus and cboITRUTaxReturn have setters that
        /// attach a selection handler.
        /// </summary>
        private System.Windows.Forms.ComboBox _cbo1;

        private System.Windows.Forms.ComboBox _cbo2;

        private System.Windows.Forms.ComboBox _cbo3;

        private System.Windows.Forms.ComboBox _cbo92E;

        private ComboBox _cboAY1;

        private ComboBox _cboAY2;

        private System.Windows.Forms.ComboBox _cboAccountant;

        private System.Windows.Forms.ComboBox _cboAsseseeRepFlg;

        private System.Windows.Forms.ComboBox _cboBusinessTrustFlag;

        private System.Windows.Forms.ComboBox _cboCapacity;

        /// <summary>
        /// Country combo. Its displayed Text fills the acknowledgement's Country bookmark.
        /// </summary>
        private System.Windows.Forms.ComboBox _cboCountry;

        private ComboBox _cboCountry1;

        private System.Windows.Forms.ComboBox _cboFPI;

        private ComboBox _cboForeignCompany;

        private System.Windows.Forms.ComboBox _cboForeignExchangeFlag;

        private ComboBox _cboIncFrmMemberOfAop;

        private System.Windows.Forms.ComboBox _cboInterMinisterialCertFlag;

        private ComboBox _cboIsBusinessIncome;

        private ComboBox _cboMemberChange;

        private System.Windows.Forms.ComboBox _cboNRIPE;

        private ComboBox _cboNewTaxRegime;

        private ComboBox _cboNewtax115BAENo;

        private ComboBox _cboNewtax115BAEYes;

        private System.Windows.Forms.ComboBox _cboOldCY;

        private System.Windows.Forms.ComboBox _cboOutNewTax;

        private System.Windows.Forms.ComboBox _cboResStatus;

        /// <summary>
        /// Return-code combo. Its Text fills the acknowledgement's filed_us bookmark.
        /// </summary>
        private System.Windows.Forms.ComboBox _cboReturnCode;

        private System.Windows.Forms.ComboBox _cboReturnType;

        private ComboBox _cboSec115UB;

        private System.Windows.Forms.ComboBox _cboSec44AAYesNo;

        private ComboBox _cboSec44ABabYesNo;

        private System.Windows.Forms.ComboBox _cboSecAdd;

        private System.Windows.Forms.ComboBox _cboStartUpDPIITFlag;

        private ComboBox _cboState1;

        /// <summary>
        /// Status combo. Its setter further down attaches cboStatus_SelectedIndexChanged, and its
        /// Text fills the acknowledgement's Status bookmark.
        /// </summary>
        private System.Windows.Forms.ComboBox _cboStatus;

        private System.Windows.Forms.ComboBox _cboTR;

        private System.Windows.Forms.ComboBox _cboYNOutsideIndia;

        private CheckBox _chkEditGCSetoff;

        /// <summary>
        /// Check box read as chkPDF by the acknowledgement builder: checked means convert to PDF,
        /// unchecked means open the .docx.
        /// </summary>
        private CheckBox _chkPDF;

        private CheckBox _chkprintdate;

        private Button _cmdDetailsOfCoOwner;

        /// <summary>
        /// Group boxes for the ITR details and tenant sections.
        /// </summary>
        private System.Windows.Forms.GroupBox _grbITRDetails;

        private System.Windows.Forms.GroupBox _grbTenant;

        /// <summary>
        /// Labels for the Form 10IEA lines and related captions.
        /// </summary>
        private System.Windows.Forms.Label _lbl10IEA_A;

        private System.Windows.Forms.Label _lbl10IEA_B;

        private System.Windows.Forms.Label _lbl10IEA_C;

        private System.Windows.Forms.Label _lbl44AESal;

        private Label _lblDITLogin;

        private Label _lblFillFrom;

        /// <summary>
        /// Row menu and print/preview menu items, with no handlers in this file.
        /// </summary>
        private System.Windows.Forms.ToolStripMenuItem _mnuDeleteRow;

        private System.Windows.Forms.ToolStripMenuItem _mnuInsertRow;

        private System.Windows.Forms.ContextMenuStrip _mnuOption;

        private System.Windows.Forms.ToolStripMenuItem _mnuPreview;

        private System.Windows.Forms.ToolStripMenuItem _mnuPrint;

        /// <summary>
        /// Despite its prefix, this field is a plain TextBox, not a MaskedTextBox, so no mask
        /// shapes its text.
        /// </summary>
        private TextBox _mskAuditorPAN;

        private System.Windows.Forms.MaskedTextBox _mskDOB;

        private System.Windows.Forms.MaskedTextBox _mskDateofBusCommencement;

        private System.Windows.Forms.MaskedTextBox _mskForm10IEADate2;

        private System.Windows.Forms.MaskedTextBox _mskForm10IEADate3;

        /// <summary>
        /// The form-date masked box that supplies the acknowledgement's AckDate bookmark.
        /// </summary>
        private MaskedTextBox _mskFormDate;

        private MaskedTextBox _mskFurnishingDate;

        private System.Windows.Forms.MaskedTextBox _mskNoticeDate;

        /// <summary>
        /// The return-date masked box. txtITRUAck_TextChanged overwrites it with the updated-return
        /// date on every change to the acknowledgement number or that date.
        /// </summary>
        private System.Windows.Forms.MaskedTextBox _mskRetDate;

        private MaskedTextBox _mskShareAOP;

        private PictureBox _picValidateJson;

        /// <summary>
        /// Each FpSpread field is paired with the SheetView field of its first sheet. Handlers in
        /// this file reach the sheets either through these sheet names or through the grid's
        /// Sheets[0].
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _spr115TDPaymentDetails;

        private FarPoint.Win.Spread.SheetView _spr115TDPaymentDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GA;

        private FarPoint.Win.Spread.SheetView _spr80GA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GB;

        private FarPoint.Win.Spread.SheetView _spr80GB_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GC;

        private FarPoint.Win.Spread.SheetView _spr80GC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GD;

        private FarPoint.Win.Spread.SheetView _spr80GD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GGA;

        private FarPoint.Win.Spread.SheetView _spr80GGA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80GGC;

        private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80P;

        private FarPoint.Win.Spread.SheetView _spr80P_Sheet1;

        private FarPoint.Win.Spread.FpSpread _spr80RA;

        private FarPoint.Win.Spread.SheetView _spr80RA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprAdvanceTax;

        private FarPoint.Win.Spread.SheetView _sprAdvanceTax_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprAuditSec;

        private FarPoint.Win.Spread.SheetView _sprAuditSec_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprBfCfLosses;

        private FarPoint.Win.Spread.SheetView _sprBfCfLosses_Sheet1;

        private FpSpread _sprBusinessActivity;

        private SheetView _sprBusinessActivity_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCG112A;

        private FarPoint.Win.Spread.SheetView _sprCG112A_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCG115AD;

        private FarPoint.Win.Spread.SheetView _sprCG115AD_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54EC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCGSetOffLOsses;

        private FarPoint.Win.Spread.SheetView _sprCGSetOffLOsses_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCurrYearSetoff;

        private FarPoint.Win.Spread.SheetView _sprCurrYearSetoff_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprDeduction;

        private FarPoint.Win.Spread.SheetView _sprDeduction_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprEIagri;

        private FarPoint.Win.Spread.SheetView _sprEIagri_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprEmtDTAA;

        private FarPoint.Win.Spread.SheetView _sprEmtDTAA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprGST;

        private FarPoint.Win.Spread.SheetView _sprGST_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprHPInterest;

        private FarPoint.Win.Spread.SheetView _sprHPInterest_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprHouseProperty;

        private FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;

        /// <summary>
        /// Foreign source income grid for Schedule FSI, paired with its sheet.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;

        private FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;

        /// <summary>
        /// Schedule TR grid. sprITR2SchdTR_Change reads its columns 3, 4 and 5 through Sheets[0] to
        /// build the four tax-relief totals.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprITR2SchdTR;

        private FarPoint.Win.Spread.SheetView _sprITR2SchdTR_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITRDetails;

        private FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprIncChargebleIT3;

        private FarPoint.Win.Spread.SheetView _sprIncChargebleIT3_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprLTCG;

        private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;

        private FpSpread _sprManagingCompany;

        private SheetView _sprManagingCompany_Sheet1;

        private FpSpread _sprMemberInfo;

        private SheetView _sprMemberInfo_Sheet1;

        private FpSpread _sprOS2;

        private SheetView _sprOS2_Sheet1;

        private FpSpread _sprOSAccruDtls;

        private SheetView _sprOSAccruDtls_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSOther;

        private FarPoint.Win.Spread.SheetView _sprOSOther_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSSI;

        private FarPoint.Win.Spread.SheetView _sprOSSI_Sheet1;

        private FpSpread _sprPTI;

        private SheetView _sprPTI_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSch80IAC;

        private FarPoint.Win.Spread.SheetView _sprSch80IAC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchAMTC;

        private FarPoint.Win.Spread.SheetView _sprSchAMTC_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchBA;

        private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

        private FpSpread _sprSchICDS;

        private SheetView _sprSchICDS_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchIFPartenerDetail;

        private FarPoint.Win.Spread.SheetView _sprSchIFPartenerDetail_Sheet1;

        /// <summary>
        /// Schedule FA grids 2 to 4. Their Advance handlers add rows, and their ComboCloseUp
        /// handlers split picks across columns 0 and 1.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA3;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FA4;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FA4_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprSchUD_Sheet1;

        private FpSpread _sprSec160;

        private SheetView _sprSec160_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTCS;

        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTDS16A;

        private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTDS26QB;

        private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTenantDetails;

        private FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;

        /// <summary>
        /// Validation grid and sheet, stored without wiring here.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprValidation;

        private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprsch80LA;

        private FarPoint.Win.Spread.SheetView _sprsch80LA_Sheet1;

        /// <summary>
        /// Text boxes for the 115TD items, donation schedules, other-source income and tax totals.
        /// Most of them have no property in this file.
        /// </summary>
        private TextBox _txTownedPropertyValue;

        private TextBox _txt115TD_1;

        private TextBox _txt115TD_10;

        private TextBox _txt115TD_11;

        private TextBox _txt115TD_12;

        private TextBox _txt115TD_2;

        private TextBox _txt115TD_3;

        private TextBox _txt115TD_4i;

        private TextBox _txt115TD_4ii;

        private TextBox _txt115TD_4iii;

        private TextBox _txt115TD_4iv;

        private TextBox _txt115TD_5;

        private TextBox _txt115TD_6;

        private TextBox _txt115TD_7;

        private TextBox _txt115TD_8;

        /// <summary>
        /// Unlike its neighbours in the 115TD series, item 9 is a MaskedTextBox, so its Text
        /// follows a mask.
        /// </summary>
        private MaskedTextBox _txt115TD_9;

        private System.Windows.Forms.TextBox _txt80GGACash;

        private System.Windows.Forms.TextBox _txt80GGADonation;

        private System.Windows.Forms.TextBox _txt80GGAEligibleDon;

        private System.Windows.Forms.TextBox _txt80GGAOthMode;

        private TextBox _txt80GGCCash;

        private TextBox _txt80GGCOther;

        private TextBox _txt80GGCTotal;

        private TextBox _txt80GGCeligibleamt;

        private TextBox _txt80PEligiAmt;

        private TextBox _txt80PTotal;

        private System.Windows.Forms.TextBox _txt80RACash;

        private System.Windows.Forms.TextBox _txt80RADonation;

        private System.Windows.Forms.TextBox _txt80RAEligibleDon;

        private System.Windows.Forms.TextBox _txt80RAOthMode;

        private TextBox _txtAdvTaxPaid;

        private TextBox _txtAggregateLiability;

        private TextBox _txtAmtDonationA;

        private TextBox _txtAmtDonationB;

        private System.Windows.Forms.TextBox _txtAmtDonationC;

        private System.Windows.Forms.TextBox _txtAmtDonationD;

        /// <summary>
        /// Despite its prefix, this field is a ComboBox, so its Text is the combo's displayed or
        /// typed entry.
        /// </summary>
        private System.Windows.Forms.ComboBox _txtAuditorName;

        private TextBox _txtAuditorNameProprietorshipFirm;

        private TextBox _txtBP115BBF;

        private TextBox _txtBalanceRaceHorseIncome;

        private TextBox _txtCOMM_PROD;

        private System.Windows.Forms.TextBox _txtCapitalBalance;

        private TextBox _txtCashDonationA;

        private TextBox _txtCashDonationB;

        private System.Windows.Forms.TextBox _txtCashDonationC;

        private System.Windows.Forms.TextBox _txtCashDonationd;

        private System.Windows.Forms.TextBox _txtCertificationNumber;

        private TextBox _txtCity1;

        private TextBox _txtDTAA;

        private TextBox _txtDeductionSec57RaceHorse;

        private TextBox _txtDepreciationSec57;

        private TextBox _txtDividend22f;

        private System.Windows.Forms.TextBox _txtDividendsIncome;

        private TextBox _txtELgAmtDonationA;

        private TextBox _txtELgAmtDonationB;

        private System.Windows.Forms.TextBox _txtELgAmtDonationC;

        private System.Windows.Forms.TextBox _txtELgAmtDonationD;

        private TextBox _txtEduCess;

        private System.Windows.Forms.TextBox _txtEmail2;

        private System.Windows.Forms.TextBox _txtExemptDTAA;

        private System.Windows.Forms.TextBox _txtExemptPass;

        private TextBox _txtExpensesSec57;

        private TextBox _txtFRIUTS_VEGTBLE;

        private TextBox _txtFatherName;

        private System.Windows.Forms.TextBox _txtForm10IEAAckNo;

        private System.Windows.Forms.TextBox _txtForm10IEAAckNo1;

        private System.Windows.Forms.TextBox _txtForm10IEAAckNo2;

        private System.Windows.Forms.TextBox _txtForm10IEAAckNo3;

        private TextBox _txtFullName;

        private TextBox _txtGrossTaxLiability;

        private TextBox _txtHOUSING_PROJECT;

        private TextBox _txtINDSRTL_ARUNPRADESH;

        private TextBox _txtINDSRTL_ASSAM;

        private TextBox _txtINDSRTL_HP;

        private TextBox _txtINDSRTL_JK;

        private TextBox _txtINDSRTL_MANIPUR;

        private TextBox _txtINDSRTL_MEGHALAYA;

        private TextBox _txtINDSRTL_MIZORAM;

        private TextBox _txtINDSRTL_NAGALND;

        private TextBox _txtINDSRTL_TRIPURA;

        private TextBox _txtINDSRTL_UTTARANCHAL;

        private TextBox _txtINDSTRL_SIKKIM;

        private TextBox _txtINFRAFAC;

        private System.Windows.Forms.TextBox _txtITRDetails;

        private TextBox _txtIncChrgAtSpecialRate;

        private TextBox _txtIncomeFrmOthSrc;

        private TextBox _txtInt234A;

        private TextBox _txtInt234B;

        private TextBox _txtInt234C;

        private System.Windows.Forms.TextBox _txtInt234I;

        private System.Windows.Forms.TextBox _txtInterestIncome;

        private System.Windows.Forms.TextBox _txtLLPIN;

        private TextBox _txtLTCG125Per;

        private System.Windows.Forms.TextBox _txtMobileNo2;

        private System.Windows.Forms.TextBox _txtNetAgriIncRelateToRule7;

        private TextBox _txtNetRefund115TD;

        private TextBox _txtNetTaxLiability;

        private TextBox _txtNetTaxpay115TD;

        private TextBox _txtNetTotalFromBP;

        private System.Windows.Forms.TextBox _txtNoticeNo;

        private System.Windows.Forms.TextBox _txtNumberOfFirms;

        private System.Windows.Forms.TextBox _txtOS68;

        private System.Windows.Forms.TextBox _txtOS69;

        private System.Windows.Forms.TextBox _txtOS69A;

        private System.Windows.Forms.TextBox _txtOS69B;

        private System.Windows.Forms.TextBox _txtOS69C;

        private System.Windows.Forms.TextBox _txtOS69D;

        private TextBox _txtOSDed58;

        private TextBox _txtOSDed58RaceHor;

        private TextBox _txtOSDed59;

        private TextBox _txtOSDed59RaceHor;

        private System.Windows.Forms.TextBox _txtOSOthers;

        private System.Windows.Forms.TextBox _txtOSPassInc;

        private System.Windows.Forms.TextBox _txtOSTaxRefund;

        private System.Windows.Forms.TextBox _txtOSTermDeposit;

        private System.Windows.Forms.TextBox _txtOSTot115BBE;

        private System.Windows.Forms.TextBox _txtOSTotSI;

        private System.Windows.Forms.TextBox _txtOS_SI_PassIncome;

        private System.Windows.Forms.TextBox _txtOSaggrtvaluewithoutcons562x;

        private System.Windows.Forms.TextBox _txtOSbnksaving;

        private System.Windows.Forms.TextBox _txtOSotherinterest;

        private System.Windows.Forms.TextBox _txtOldName;

        /// <summary>
        /// Organisation name box, read twice by the acknowledgement builder.
        /// </summary>
        private System.Windows.Forms.TextBox _txtOrgName;

        private TextBox _txtOthDonationA;

        private TextBox _txtOthDonationB;

        private TextBox _txtOthDonationC;

        private System.Windows.Forms.TextBox _txtOthDonationD;

        private System.Windows.Forms.TextBox _txtOtherGrossIncome;

        private TextBox _txtOtherIncomeOthSource;

        private TextBox _txtOtherSourceIncome;

        /// <summary>
        /// PAN box. An empty PAN stops both the acknowledgement and the print handler, and its text
        /// starts the saved file's name.
        /// </summary>
        private System.Windows.Forms.TextBox _txtPAN;

        private TextBox _txtPIN1;

        private TextBox _txtPOWER;

        private TextBox _txtRebate;

        private System.Windows.Forms.TextBox _txtReceiptNo;

        private TextBox _txtReceiptRaceHorse;

        private System.Windows.Forms.TextBox _txtRecgnNumAllottedByDPIIT;

        private TextBox _txtRefund;

        private TextBox _txtRelief90;

        private TextBox _txtRelief91;

        private TextBox _txtRentUnrealised;

        private System.Windows.Forms.TextBox _txtRentalIncome;

        private System.Windows.Forms.TextBox _txtRepCCode;

        private System.Windows.Forms.TextBox _txtReprContNo;

        private System.Windows.Forms.TextBox _txtReprEmail;

        private TextBox _txtSATaxPaid;

        private System.Windows.Forms.TextBox _txtSEBIRegNo;

        private TextBox _txtSITAXTotal;

        private TextBox _txtSTCG20Per;

        private TextBox _txtSTOR_TRANS;

        private System.Windows.Forms.TextBox _txtSalRemrtnToPartnerFirm;

        private TextBox _txtSchPTIIncome;

        private TextBox _txtSchPTITDS;

        private TextBox _txtSchdSITotal;

        private TextBox _txtSecAddress1;

        private TextBox _txtSecAddress2;

        private TextBox _txtSecAddress3;

        private TextBox _txtSecAddress4;

        private TextBox _txtSur1015;

        private TextBox _txtTCSPaid;

        private TextBox _txtTDSPaid;

        private TextBox _txtTRPAmount;

        private TextBox _txtTRPIDNo;

        private TextBox _txtTRPName;

        private TextBox _txtTaxPay115TD;

        private TextBox _txtTaxPayable;

        private TextBox _txtTaxPayableOnTotalIncome;

        private System.Windows.Forms.TextBox _txtTaxReliefAY;

        private TextBox _txtTaxesPaidToLA;

        private System.Windows.Forms.TextBox _txtTot562x;

        private TextBox _txtTotDeductInNorthEast;

        /// <summary>
        /// Backing fields for the two DTA income totals. sprITR2SchdTR_Change writes them through
        /// the properties, so each write raises their TextChanged handlers.
        /// </summary>
        private System.Windows.Forms.TextBox _txtTotIncDTAAppl;

        private System.Windows.Forms.TextBox _txtTotIncDTANotAppl;

        private TextBox _txtTotSchedule80_IA;

        private TextBox _txtTotSchedule80_IB;

        private TextBox _txtTotSchedule80_IC;

        private TextBox _txtTotSurcharge;

        private System.Windows.Forms.TextBox _txtTotTaxOnFSI;

        /// <summary>
        /// Backing field for the 10AA total. Its property wires txtTotal10AA_TextChanged, which
        /// copies the text into txtDeduction10A.
        /// </summary>
        private System.Windows.Forms.TextBox _txtTotal10AA;

        private TextBox _txtTotal30Perct;

        private System.Windows.Forms.TextBox _txtTotalAdvanceTax;

        private System.Windows.Forms.TextBox _txtTotalAmtOfShare;

        private TextBox _txtTotalAnnualLetableValue;

        private TextBox _txtTotalBPlusC;

        private TextBox _txtTotalBalance;

        private TextBox _txtTotalCG;

        private System.Windows.Forms.TextBox _txtTotalCashDonat80G;

        private TextBox _txtTotalDeduction;

        private System.Windows.Forms.TextBox _txtTotalDeduction54EC;

        private TextBox _txtTotalDeductionAllowable;

        private System.Windows.Forms.TextBox _txtTotalDonations;

        private System.Windows.Forms.TextBox _txtTotalElgDonation;

        private TextBox _txtTotalHPIncome;

        private TextBox _txtTotalHousePropIncome;

        private TextBox _txtTotalInterest;

        private TextBox _txtTotalInterestPayable;

        private TextBox _txtTotalLTCGImmblPrprty;

        private System.Windows.Forms.TextBox _txtTotalOthDonat80G;

        private TextBox _txtTotalRelief;

        private TextBox _txtTotalRenumeration;

        private TextBox _txtTotalSec57;

        /// <summary>
        /// Backing field for the TCS total. Its property wires txtTotalTCS_TextChanged.
        /// </summary>
        private System.Windows.Forms.TextBox _txtTotalTCS;

        private System.Windows.Forms.TextBox _txtTotalTaxRefund;

        private TextBox _txtTotalTaxesPaid;

        private System.Windows.Forms.TextBox _txtTxReliefUS90A;

        private System.Windows.Forms.TextBox _txtUD1;

        private TextBox _txtUD2;

        private TextBox _txtUD3;

        private TextBox _txtUD4;

        private TextBox _txtUD5;

        private TextBox _txtUD6;

        /// <summary>
        /// Verification PAN box. It fills the AckPan bookmark, separate from the assessee PAN in
        /// txtPAN.
        /// </summary>
        private TextBox _txtVerificationPAN;

        private TextBox _txtWinningFromLotteries;

        private System.Windows.Forms.TextBox _txtZipCode1;

        private System.Windows.Forms.TextBox _txtanyotherpropinadeqcons562x;

        private System.Windows.Forms.TextBox _txtanyotherpropwithoutcons562x;

        private System.Windows.Forms.TextBox _txtimmovpropinadeqcons562x;

        private System.Windows.Forms.TextBox _txtimmovpropwithoutcons562x;

        private TextBox _txtsch80LATotal;

        private TextBox _txttotHPInt;

        /// <summary>
        /// Mode flags. Like every bool field, they are false on a new form instance until code sets
        /// them.
        /// </summary>
        private bool blnAMTApp;
        private bool blnAutoCalculate;
        /// <summary>
        /// Calculation-mode flags, all false on a new instance. Whatever sets them must do so
        /// before the calculations that read them run.
        /// </summary>
        private bool blnBPSetOff;

        /// <summary>
        /// Load and save state flags. Being bool fields, they start as false on every new instance
        /// of the form until logic in the other half sets them.
        /// </summary>
        private bool blnLoadFormITR;
        /// <summary>
        /// Tax-regime and save flags. They also start false, so anything that reads them before
        /// they are set sees the old-regime, not-saved state.
        /// </summary>
        private bool blnNewTaxRegime;
        private bool blnSaveReturn;

        /// <summary>
        /// Dividend totals kept across method calls. As double fields they start at 0, so a sum
        /// built with += carries over from any earlier run on the same form instance unless it is
        /// reset to 0 first.
        /// </summary>
        private double dblDivIncome;
        /// <summary>
        /// Dividend amounts split by section. Each starts at 0, and because it lives on the form,
        /// its value survives between calls unless reset.
        /// </summary>
        private double dblDividendIncome115A1AA;
        private double dblDividendIncome115AC1B;
        private double dblDividendIncome115ACA1A;
        private double dblDividendIncome115AD1I;
        private double dblDividentNonRes;
        /// <summary>
        /// Long-term fair-market-value amounts, the companions of the short-term ones declared
        /// below. They also start at 0.
        /// </summary>
        private double dblLTCGFMV11UAE2;
        private double dblLTCGFMV11UAE3;
        private double dblOtherDivIncome;

        /// <summary>
        /// Fair-market-value amounts for short- and long-term gains, and dividend amounts split by
        /// section. All start at 0. Because they are doubles, amounts summed from many rows can
        /// pick up small binary fractions. For example, 0.1 + 0.2 gives 0.30000000000000004, so
        /// values should be rounded before they are compared or written out.
        /// </summary>
        private double dblSTCGFMV11UAE2;
        /// <summary>
        /// Second short-term fair-market-value amount. The same rounding note as its neighbour
        /// applies.
        /// </summary>
        private double dblSTCGFMV11UAE3;

        /// <summary>
        /// General-purpose working table, also null until assigned.
        /// </summary>
        private DataTable dt1;
        /// <summary>
        /// These two tables are created when the form instance is constructed, so they are never
        /// null, though they start with no columns or rows. Any code that reads them must first add
        /// the schema, or load it from a query, before it addresses columns by name.
        /// </summary>
        DataTable dtAssesseeInfo = new DataTable();
        DataTable dtTaxDetails = new DataTable();
        /// <summary>
        /// Loop counters declared at form level, not inside methods. Every method that uses them
        /// shares the same two variables. If one method loops on i and, inside that loop, calls
        /// another method that also loops on i, the outer loop's position is overwritten. A method
        /// that calls others from inside such a loop should use locals instead.
        /// </summary>
        private int i;
        /// <summary>
        /// Declared as short, so it holds values from -32768 to 32767. Adding past that range wraps
        /// around without an error, because C# arithmetic is unchecked by default.
        /// </summary>
        private short intM;
        /// <summary>
        /// Second shared loop counter. A loop on j in one method has its position changed by any
        /// method it calls that also loops on j.
        /// </summary>
        private int j;
        /// <summary>
        /// Acknowledgement strings. String fields start as null, not "", so concatenating them
        /// yields "" for that part, but calling a method such as Trim on one throws until it is
        /// assigned.
        /// </summary>
        private string strAckDate;
        private string strAckNo;
        /// <summary>
        /// Return-file strings for the normal, defective, intimation and revised cases. They also
        /// start as null.
        /// </summary>
        private string streReturnFile;
        private string streReturnFileDefective;
        private string streReturnFileIntimation;
        private string streReturnFileRevised;
        /// <summary>
        /// Holds a login credential in plain form for the lifetime of the form instance.
        /// </summary>
        private string strefilingPwd;


        /// <summary>
        /// Assigning a box through this property moves the txtITRUAck_TextChanged subscription from
        /// the previous box to the new one. The old box is detached first, so reassigning the same
        /// box does not make the handler run twice.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAck
        {
            get { return _txtITRUAck; }
            set
            {
                if (_txtITRUAck != null)
                {
                    _txtITRUAck.TextChanged -= txtITRUAck_TextChanged;
                }

                _txtITRUAck = value;
                if (_txtITRUAck != null)
                {
                    _txtITRUAck.TextChanged += txtITRUAck_TextChanged;
                }
            }
        }

        /// <summary>
        /// Applies the same rewiring to the additional-tax box. txtITRUAddiTaxLia_TextChanged runs
        /// both on these text changes and from the direct call in
        /// txtAggTaxLiaRefundNotIssue_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAddiTaxLia
        {
            get { return _txtITRUAddiTaxLia; }
            set
            {
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged -= txtITRUAddiTaxLia_TextChanged;
                }

                _txtITRUAddiTaxLia = value;
                if (_txtITRUAddiTaxLia != null)
                {
                    _txtITRUAddiTaxLia.TextChanged += txtITRUAddiTaxLia_TextChanged;
                }
            }
        }

        /// <summary>
        /// This box's handler is txtAggTaxLiaRefundNotIssue_TextChanged, the same method reached
        /// from the refund-issued box, the 234F box and the tax-return combo.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get { return _txtITRUAggTaxLiaRefundNotIssue; }
            set
            {
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                _txtITRUAggTaxLiaRefundNotIssue = value;
                if (_txtITRUAggTaxLiaRefundNotIssue != null)
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        /// <summary>
        /// Net payable is stored without wiring, so writing its text triggers nothing. This is why
        /// the chain calls txtITRUTax140B_TextChanged itself after net payable is rebuilt.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUNetAmtPayable
        {
            get { return _txtITRUNetAmtPayable; }
            set { _txtITRUNetAmtPayable = value; }
        }

        /// <summary>
        /// Typing a 140B payment raises txtITRUTax140B_TextChanged, so tax due follows the payment
        /// without running the aggregate handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUTax140B
        {
            get { return _txtITRUTax140B; }
            set
            {
                if (_txtITRUTax140B != null)
                {
                    _txtITRUTax140B.TextChanged -= txtITRUTax140B_TextChanged;
                }

                _txtITRUTax140B = value;
                if (_txtITRUTax140B != null)
                {
                    _txtITRUTax140B.TextChanged += txtITRUTax140B_TextChanged;
                }
            }
        }

        /// <summary>
        /// Plain store. Tax due is written only by txtITRUTax140B_TextChanged and read by the
        /// acknowledgement builder.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUTaxDue
        {
            get { return _txtITRUTaxDue; }
            set { _txtITRUTaxDue = value; }
        }

        /// <summary>
        /// Plain store for the total-income figure the acknowledgement prints as typed.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUTotIncPartBTI
        {
            get { return _txtITRUTotIncPartBTI; }
            set { _txtITRUTotIncPartBTI = value; }
        }

        /// <summary>
        /// Plain store for the last valid return's income, also printed as typed with no
        /// calculation behind it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUtotInconLastValidRet
        {
            get { return _txtITRUtotInconLastValidRet; }
            set { _txtITRUtotInconLastValidRet = value; }
        }

        /// <summary>
        /// Backing fields for the updated-return boxes above. Writing them directly skips the
        /// setters, so no handler moves to the new control.
        /// </summary>
        private System.Windows.Forms.TextBox _txtITRUAck;

        private System.Windows.Forms.TextBox _txtITRUAddiTaxLia;

        private System.Windows.Forms.TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private System.Windows.Forms.TextBox _txtITRUNetAmtPayable;

        private System.Windows.Forms.TextBox _txtITRUTax140B;

        private System.Windows.Forms.TextBox _txtITRUTaxDue;

        private System.Windows.Forms.TextBox _txtITRUTotIncPartBTI;

        private System.Windows.Forms.TextBox _txtITRUtotInconLastValidRet;


        /// <summary>
        /// Recomputes the updated-return additional tax from the two aggregate boxes and the 234F
        /// box, then drives the rest of the chain by calling the net-payable and tax-due handlers
        /// itself. Any of its four sources triggers the same full recalculation.
        /// </summary>
        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            // Both outputs are reset to 0 first, so a path that writes nothing else leaves a
            // defined value. Because the additional-tax box is wired, this write raises its
            // handler whenever the text actually changes.
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            // Net payable has no handler, so zeroing it here triggers nothing. It is rebuilt by
            // the direct call at the end.
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            // The base is both aggregate amounts minus the 234F amount, each read with Val so
            // empty boxes count as 0. For example, 10000 + 2000 - 1000 gives 11000.
            double baseTax = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            // A base of 0 or less gets no additional tax. For example, 500 + 0 - 1000 gives -500,
            // which takes the else branch and leaves 0.
            if (baseTax > 0.0)
            {
                // The combo's index picks the rate: 0 gives 25%, 1 gives 50%, 2 gives 60% and 3
                // gives 70%. With an 11000 base, index 1 gives 5500 and index 3 gives 7700.
                if(cboITRUTaxReturn.SelectedIndex == 0)
                {
                    // Math.Round without a mode rounds halves to the nearest even number. A base
                    // of 10 at 25% gives 2.5, which rounds to 2, while 14 gives 3.5, which rounds
                    // to 4.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(baseTax * 0.25));
                }
                else if(cboITRUTaxReturn.SelectedIndex == 1)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(baseTax * 0.5));
                }
                else if(cboITRUTaxReturn.SelectedIndex == 2)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(baseTax * 0.6));
                }
                else if(cboITRUTaxReturn.SelectedIndex == 3)
                {
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(baseTax * 0.7));
                }
                else
                {
                    // An index of -1 (nothing selected) or any index above 3 gives no additional
                    // tax.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(0);
                }
            }
            else
            {
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }
            // The handlers run in this order on purpose: net payable first, then tax due, because
            // tax due reads the net payable just written. Neither handler uses its sender or event
            // arguments, so null is passed.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        /// <summary>
        /// Copies the updated-return acknowledgement number into txtReceiptNo and the
        /// updated-return date into mskRetDate. Both txtITRUAck and mskITRUDate raise this handler,
        /// so editing either one refreshes both copies.
        /// </summary>
        private void txtITRUAck_TextChanged(object sender, EventArgs e)
        {
            txtReceiptNo.Text = txtITRUAck.Text;
            mskRetDate.Text = mskITRUDate.Text;
        }

        /// <summary>
        /// Net payable is the sum of both aggregate amounts and the additional tax. The 234F
        /// amount, which is subtracted from the base, is not subtracted here. Inputs of 10000, 2000
        /// and 5500 give 17500.
        /// </summary>
        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        /// <summary>
        /// Tax due is net payable minus the 140B payment, floored at 0. With 17500 and 5000 it
        /// gives 12500. With 20000 paid it first writes -2500, and the next step replaces that with
        /// 0.
        /// </summary>
        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(this.txtITRUNetAmtPayable.Text) - Conversion.Val(this.txtITRUTax140B.Text));
            // The floor is applied by writing the box a second time. txtITRUTaxDue has no handler,
            // so nothing reacts to the brief negative value.
            if (Conversion.Val(this.txtITRUTaxDue.Text) < 0.0)
            {
                this.txtITRUTaxDue.Text = Conversions.ToString(0);
            }
        }


		/// <summary>
		/// The combo's SelectedIndex chooses the additional-tax rate used by the aggregate handler,
		/// and its change handler reruns the whole chain.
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
				// Changing the tax return choice raises cboITRUTaxReturn_SelectedIndexChanged on
				// whichever combo box is currently assigned. The old one is unhooked first so that
				// it cannot raise it too.
				EventHandler value2 = cboITRUTaxReturn_SelectedIndexChanged;
				ComboBox comboBox = _cboITRUTaxReturn;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= value2;
				}
				_cboITRUTaxReturn = value;
				comboBox = _cboITRUTaxReturn;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += value2;
				}
			}
		}

        /// <summary>
        /// The date box shares txtITRUAck_TextChanged with the acknowledgement box, so each change
        /// to either one copies both values.
        /// </summary>
        internal virtual MaskedTextBox mskITRUDate
        {
            get { return _mskITRUDate; }
            set
            {
                if (_mskITRUDate != null)
                {
                    _mskITRUDate.TextChanged -= txtITRUAck_TextChanged;
                }

                _mskITRUDate = value;
                if (_mskITRUDate != null)
                {
                    _mskITRUDate.TextChanged += txtITRUAck_TextChanged;
                }
            }
        }

        /// <summary>
        /// The 234F box is a third source for the aggregate handler. Raising 234F from 1000 to 2000
        /// lowers the base from 11000 to 10000, and so lowers the additional tax.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRU234F
        {
            get { return _txtITRU234F; }
            set
            {
                if (_txtITRU234F != null)
                {
                    _txtITRU234F.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                _txtITRU234F = value;
                if (_txtITRU234F != null)
                {
                    _txtITRU234F.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        /// <summary>
        /// Refund-issued amount. It is added both into the base and into net payable.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundIssue
        {
            get { return _txtITRUAggTaxLiaRefundIssue; }
            set
            {
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged -= txtAggTaxLiaRefundNotIssue_TextChanged;
                }

                _txtITRUAggTaxLiaRefundIssue = value;
                if (_txtITRUAggTaxLiaRefundIssue != null)
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged += txtAggTaxLiaRefundNotIssue_TextChanged;
                }
            }
        }

        /// <summary>
        /// Backing fields for the controls whose properties are above. Assign the controls through
        /// those properties so their handlers stay attached.
        /// </summary>
        private ComboBox _cboITRUTaxReturn;

        private MaskedTextBox _mskITRUDate;

        private System.Windows.Forms.TextBox _txtITRU234F;

        private System.Windows.Forms.TextBox _txtITRUAggTaxLiaRefundIssue;


        /// <summary>
        /// A new rate selection reruns the aggregate handler with null arguments. That handler
        /// reads only the form's boxes.
        /// </summary>
        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }
        /// <summary>
        /// Runs WordPopulation inside a VB-style error scope. ClearProjectError resets Err before
        /// the call, SetProjectError records a caught exception in Err, and the last
        /// ClearProjectError empties Err again after the log.
        /// </summary>
        private void PicPreview_Click(object sender, global::System.EventArgs e)
        {
            global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            try
            {
                this.WordPopulation();
                // Resets the cursor to the default after the call, although this method never sets
                // a wait cursor itself.
                this.Cursor = global::System.Windows.Forms.Cursors.Default;
            }
            catch (global::System.Exception ex)
            {
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
                // The log tag names frmITR3, so failures in this handler appear in the log under
                // that name.
                string location = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref location);
                ClsError.ReportErrors();
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }
		/// <summary>
		/// Shows the verification preview after a PAN check, with the wait cursor showing during
		/// the WordITRV_Preview call.
		/// </summary>
		private void PicPrint_Click(object sender, EventArgs e)
		{
			// CompareString with TextCompare false is an ordinal comparison and treats a null
			// string as empty. Only empty text stops here, so a PAN made of spaces passes.
			if (Operators.CompareString(txtPAN.Text, "", TextCompare: false) == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
				return;
			}
			Cursor = Cursors.WaitCursor;
			// There is no try block here. If WordITRV_Preview throws, the next line is skipped,
			// the wait cursor stays, and the exception goes to the caller.
			WordITRV_Preview();
			Cursor = Cursors.Default;
		}

        /// <summary>
        /// Appends one row to the FAB grid's sheet when the advance goes forward. A backward
        /// advance adds nothing.
        /// </summary>
        private void sprITR2SchFAB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAB_Sheet1.RowCount += 1;
            }
        }

		/// <summary>
		/// When a key goes down, splits the active row's column 0 at its hyphens: "IN - India"
		/// becomes "IN" in column 0 and "India" in column 1. The Contains test ensures Split
		/// returns at least two pieces, so index 1 exists whenever this branch runs.
		/// </summary>
		private void sprITR2SchFAB_KeyDown(object sender, KeyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 0].Text;
				sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// On key release, the same split writes the parts the other way round. If column 0 still
		/// reads "IN - India" at that moment, column 1 gets "IN" and column 0 gets "India".
		/// </summary>
		private void sprITR2SchFAB_KeyUp(object sender, KeyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 0].Text;
				sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAB.Sheets[0].Cells[sprITR2SchFAB.Sheets[0].ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Stores this grid in the shared module field, as the other MouseDown handlers do for
		/// their grids. The most recently clicked grid is the one recorded.
		/// </summary>
		private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAB;
		}

        /// <summary>
        /// The FAC sheet grows by one row on each forward advance, in the same way as FAB.
        /// </summary>
        private void sprITR2SchFAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAC_Sheet1.RowCount += 1;
            }
        }

		/// <summary>
		/// The hyphen test turns the bool into a string and compares it with "True".
		/// Conversions.ToString(true) gives "True", so the test matches a plain Contains check.
		/// </summary>
		private void sprITR2SchFAC_KeyDown(object sender, KeyEventArgs e)
		{
			string text = "";
			// Once column 0 holds only the code, there is no hyphen left, so repeated key events
			// on the same row change nothing.
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Key release for FAC, with the reversed column order. It only acts when column 0 still
		/// holds a hyphen.
		/// </summary>
		private void sprITR2SchFAC_KeyUp(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e)
		{
			// Records which grid the user last clicked, in a shared module field, so shared row
			// actions work on that grid.
			TPITRMod1.activeSpread = sprITR2SchFAC;
		}

        /// <summary>
        /// The FAD sheet gains one row per forward advance.
        /// </summary>
        private void sprITR2SchFAD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAD_Sheet1.RowCount += 1;
            }
        }

		/// <summary>
		/// Key-down split for FAD: the code goes to column 0 and the description to column 1 of the
		/// active row.
		/// </summary>
		private void sprITR2SchFAD_KeyDown(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Key-up for FAD puts the first part in column 1 and the second in column 0, and only runs
		/// when a hyphen remains in column 0.
		/// </summary>
		private void sprITR2SchFAD_KeyUp(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

        /// <summary>
        /// Records FAD as the active grid in the shared module field.
        /// </summary>
        private void sprITR2SchFAD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAD;
        }

        /// <summary>
        /// The FAE sheet gains one row per forward advance.
        /// </summary>
        private void sprITR2SchFAE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAE_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// The FAF sheet gains one row per forward advance.
        /// </summary>
        private void sprITR2SchFAF_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAF_Sheet1.RowCount += 1;
            }
        }

		/// <summary>
		/// Key-down split for FAF. Text after a second hyphen is dropped, so "A - B - C" leaves "A"
		/// and "B".
		/// </summary>
		private void sprITR2SchFAF_KeyDown(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Key-up for FAF, with the reversed column order. It only acts while column 0 still holds
		/// a hyphen.
		/// </summary>
		private void sprITR2SchFAF_KeyUp(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text);
				sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

        /// <summary>
        /// The FAG sheet gains one row per forward advance.
        /// </summary>
        private void sprITR2SchFAG_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITR2SchFAG_Sheet1.RowCount += 1;
            }
        }

		/// <summary>
		/// Rebuilds the four Schedule TR totals from the grid on every change. Column 3 gives the
		/// tax on foreign income and column 4 the relief, and column 4 is also split into the two
		/// DTA totals by the code in column 5. For example, row 0 with 500, 300, "90" and row 1
		/// with 200, 150, "91" give 700, 450, 300 and 150.
		/// </summary>
		public void sprITR2SchdTR_Change(object sender, ChangeEventArgs e)
		{
			// Zeroing first makes the loop a fresh sum. Without it, each change would add onto the
			// totals left by the last one.
			txtTotTaxOnFSI.Text = Conversions.ToString(0);
			txtTxReliefUS90A.Text = Conversions.ToString(0);
			txtTotIncDTAAppl.Text = Conversions.ToString(0);
			txtTotIncDTANotAppl.Text = Conversions.ToString(0);
			// Inside the checked block, integer arithmetic throws on overflow instead of wrapping.
			// Here that only covers the row bound and the loop counter.
			checked
			{
				// For a grid with no data, NonEmptyRowCount is 0 and lastRow is -1, so the loop
				// body does not run and all four totals stay 0.
				int lastRow = sprITR2SchdTR.Sheets[0].NonEmptyRowCount - 1;
				for (int row = 0; row <= lastRow; row++)
				{
					// AddObject adds the raw cell value. A blank cell adds nothing, but text that
					// is not numeric throws.
					txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR.Sheets[0].Cells[row, 3].Value));
					// Relief is accumulated the same way from column 4, with the box's current
					// text read back through Val on each row.
					txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR.Sheets[0].Cells[row, 4].Value));
					// Rows with code "90" or "90A" go to one total and code "91" to the other. Any
					// other code is in neither. Both totals sum column 4, the same column as the
					// relief total.
					if (Operators.CompareString(sprITR2SchdTR.Sheets[0].Cells[row, 5].Text, "90", TextCompare: false) == 0 | Operators.CompareString(sprITR2SchdTR.Sheets[0].Cells[row, 5].Text, "90A", TextCompare: false) == 0)
					{
						// Each write to txtTotIncDTAAppl raises its TextChanged handler through
						// the property wiring, once for every row that changes the total.
						txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR.Sheets[0].Cells[row, 4].Value)));
					}
					else if (Operators.CompareString(sprITR2SchdTR.Sheets[0].Cells[row, 5].Text, "91", TextCompare: false) == 0)
					{
						// Rows coded 91 add their column-4 amount here, and each write raises this
						// box's TextChanged handler in the same way.
						txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR.Sheets[0].Cells[row, 4].Value)));
					}
				}
			}
		}

		private void sprITR2SchdTR_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			// The picked text is split at each "-". The trimmed part before the first hyphen goes
			// to column 0 and the part after it goes to column 1. For example "12 - Name" gives
			// "12" and "Name". Text after a second hyphen is dropped.
			if (sprITR2SchdTR.Sheets[0].Cells[e.Row, 0].Text.Contains("-"))
			{
				// The row comes from e.Row, the row whose editor closed, rather than from the
				// active row that the key handlers use.
				text = sprITR2SchdTR.Sheets[0].Cells[e.Row, 0].Text;
				sprITR2SchdTR.Sheets[0].Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchdTR.Sheets[0].Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Key-down split for Schedule TR, using the active row. It gives the same result as the
		/// combo close-up for entries that were typed or picked with the keyboard.
		/// </summary>
		private void sprITR2SchdTR_KeyDown(object sender, KeyEventArgs e)
		{
			string text = "";
			if (sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 0].Text.Contains("-"))
			{
				text = sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 0].Text;
				sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		private void sprITR2SchdTR_KeyUp(object sender, KeyEventArgs e)
		{
			string text = "";
			if (sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 0].Text.Contains("-"))
			{
				text = sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 0].Text;
				// This handler places the first part in column 1 and the second in column 0, the
				// opposite of KeyDown. Because KeyDown has usually split the cell already, this
				// runs only if column 0 still holds a hyphen.
				sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchdTR.Sheets[0].Cells[sprITR2SchdTR.Sheets[0].ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		private void sprITR2SchdTR_MouseDown(object sender, MouseEventArgs e)
		{
			// Records which grid was last clicked in the shared module, so code there acts on this
			// grid.
			TPITRMod1.activeSpread = sprITR2SchdTR;
		}


		/// <summary>
		/// Adds a blank row each time the user advances past a cell. The grid therefore grows one
		/// row per advance, even when the current row is not the last one.
		/// </summary>
		private void sprSchITR2FA2_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprSchITR2FA2_Sheet1.RowCount += 1;
			}
		}

        /// <summary>
        /// Splits the FA2 pick in row e.Row, then moves focus to column 2 whether or not a split
        /// took place.
        /// </summary>
        private void sprSchITR2FA2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
                sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);
            }

            sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
        }
        /// <summary>
        /// The sheet is held under two names before the increment. Both refer to the same
        /// SheetView, so this is a plain RowCount + 1, and the checked addition throws
        /// OverflowException only at int.MaxValue.
        /// </summary>
        private void sprSchITR2FA3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView b = sprSchITR2FA3_Sheet1;
                FarPoint.Win.Spread.SheetView a = b;
                b.RowCount = (checked(a.RowCount + 1));
            }
        }

        /// <summary>
        /// FA3 close-up: the same split of the picked row, then focus moves to column 2.
        /// </summary>
        private void sprSchITR2FA3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
                sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);
            }

            sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
        }
        /// <summary>
        /// The FA4 sheet grows by one row in the same way as FA3.
        /// </summary>
        private void sprSchITR2FA4_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView b = sprSchITR2FA4_Sheet1;
                FarPoint.Win.Spread.SheetView a = b;
                b.RowCount = (checked(a.RowCount + 1));
            }
        }

        /// <summary>
        /// FA4 close-up: the same split, then focus moves to column 2 of e.Row.
        /// </summary>
        private void sprSchITR2FA4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string str = "";
            if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                str = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(str, "-")[0]);
                sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(str, "-")[1]);
            }

            sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Returns early on a backward advance; otherwise it makes the same checked one-row append.
        /// </summary>
        private void sprSchITR2FAA_Advance(object sender, AdvanceEventArgs e)
        {
            if (!e.AdvanceNext)
                return;
            SheetView sheetView = sprSchITR2FAA_Sheet1;
            SheetView sheet = sheetView;
            sheetView.RowCount = checked(sheet.RowCount + 1);
        }

        /// <summary>
        /// Splits the picked entry the same way, then always moves focus to column 2, even when
        /// nothing was split.
        /// </summary>
        private void sprSchITR2FAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string Text = "";
            if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                Text = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
                // Split with limit -1 and binary comparison returns every piece, the same as the
                // two-argument form used by the other handlers.
                sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(Text, "-", -1, CompareMethod.Binary)[1]);
            }
            // SetActiveCell runs outside the "-" check, so closing the list without a valid pick
            // still moves focus to column 2.
            sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
        }

		/// <summary>
		/// Key-down split for FAA on the active row: the code goes to column 0 and the description
		/// to column 1.
		/// </summary>
		private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text);
				sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Key-up for FAA, with the reversed order: the first part goes to column 1 and the second
		/// to column 0, while a hyphen remains.
		/// </summary>
		private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text);
				sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
		}

		/// <summary>
		/// Records FAA as the grid the shared row actions work on.
		/// </summary>
		private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FAA;
		}

		/// <summary>
		/// Works on sprITR2SchFAB's first sheet, the grid the FAB key and Advance handlers also
		/// use, and takes the row from e.Row.
		/// </summary>
		private void sprSchITR2FAB_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (sprITR2SchFAB.Sheets[0].Cells[e.Row, 0].Text.Contains("-"))
			{
				text = sprITR2SchFAB.Sheets[0].Cells[e.Row, 0].Text;
				sprITR2SchFAB.Sheets[0].Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAB.Sheets[0].Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
			// Focus moves to column 2 after the split so entry goes on past the two filled
			// columns.
			sprITR2SchFAB.Sheets[0].SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// Runs when the code dropdown closes, and splits the chosen entry across columns 0 and 1.
		/// The KeyDown handler does the same for typed or keyboard-chosen entries.
		/// </summary>
		private void sprSchITR2FAC_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			// A cell is split only when the picked text holds a hyphen, as in "code -
			// description". Text typed without one stays in column 0 as it is.
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text);
				// Only the first two hyphen pieces are kept: the code goes to column 0 and the
				// description to column 1. A description that has its own hyphen loses everything
				// after it. Text ending in a hyphen leaves column 1 empty.
				sprITR2SchFAC_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAC_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
			// After a pick, focus moves to column 2 so the user goes straight to the first entry
			// column.
			sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// FAD close-up: splits the picked row, then moves to column 2.
		/// </summary>
		private void sprSchITR2FAD_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text);
				sprITR2SchFAD_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAD_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
			sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2);
		}

		/// <summary>
		/// FAF close-up: the same split and move to column 2 for the picked row.
		/// </summary>
		private void sprSchITR2FAF_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string text = "";
			if (Operators.CompareString(Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text.Contains("-")), Conversions.ToString(true), false) == 0)
			{
				text = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text);
				sprITR2SchFAF_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(text, "-")[0]);
				sprITR2SchFAF_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(text, "-")[1]);
			}
			sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2);
		}

        /// <summary>
        /// Recomputes the trading account subtotals in column 6 and pushes the result into the
        /// first row of the profit and loss grid. Later lines read earlier subtotals back through
        /// Value, which Val accepts whether a cell holds text or a number.
        /// </summary>
        private void sprTrading_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Each total is written through Text from Val sums, so blank or non-numeric cells
            // count as 0 and never stop the chain of totals.
            sprTrading_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[2, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[4, 6].Value));
            // Row 16 is the sum of rows 8 to 15.
            sprTrading_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[9, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[12, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[13, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[15, 6].Value));
            // Row 17 adds the row 5 and row 16 subtotals, which are set by the two lines above;
            // reordering these lines would sum old values.
            sprTrading_Sheet1.Cells[17, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[6, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[16, 6].Value));
            // Row 19 depends on row 17, written on the previous line.
            sprTrading_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[17, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[18, 6].Value));
            // Row 26 is the sum of rows 23 to 25, and it is one of the amounts taken off in row
            // 41.
            sprTrading_Sheet1.Cells[26, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[23, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[24, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[25, 6].Value));
            // Row 39 is the sum of the eleven rows 28 to 38. For example, with row 19 at 100000,
            // rows 20 and 21 at 5000 and 2000, row 26 at 10000, row 39 at 20000 and row 40 at
            // 3000, row 41 becomes 60000.
            sprTrading_Sheet1.Cells[39, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[28, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[29, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[30, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[31, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[32, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[33, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[34, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[35, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[36, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[37, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[38, 6].Value));
            // Net result is gross total (row 19) less rows 20, 21, the subtotals in rows 26 and
            // 39, and row 40. Rows 26 and 39 are written just above, so this line must stay after
            // them or it subtracts stale subtotals.
            sprTrading_Sheet1.Cells[41, 6].Text = Conversions.ToString(Conversion.Val(sprTrading_Sheet1.Cells[19, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[20, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[21, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[26, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[39, 6].Value) - Conversion.Val(sprTrading_Sheet1.Cells[40, 6].Value));
            // The figure passed to the profit and loss grid is the trading result plus rows 43 and
            // 45, so those two rows are added on top of row 41 rather than inside it.
            sprPLAccount_Sheet1.Cells[0, 6].Value = Conversion.Val(sprTrading_Sheet1.Cells[41, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[43, 6].Value) + Conversion.Val(sprTrading_Sheet1.Cells[45, 6].Value);
            // Called directly with null arguments so the profit and loss totals are recomputed
            // from the new opening figure; that handler must not read its sender or event
            // arguments.
            sprPLAccount_Change(null, null);
        }

        /// <summary>
        /// txtDividendsIncome is the sum of the two dividend boxes, with empty boxes counted as 0,
        /// so 1500 and 250 give 1750. Both boxes are read every time, whichever one raised the
        /// event.
        /// </summary>
        private void txtDividendOthThan22e_TextChanged(System.Object sender, System.EventArgs e)
        {
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text));
        }

    /// <summary>
    /// txtTot562x is the sum of the five 562x boxes, each read with Val, so 1000, empty, 2500,
    /// empty and 500 give 4000. All five are read on every call, whichever box changed.
    /// </summary>
    private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
    {
      this.txtTot562x.Text = Conversions.ToString(Conversion.Val(this.txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(this.txtimmovpropwithoutcons562x.Text) + Conversion.Val(this.txtimmovpropinadeqcons562x.Text) + Conversion.Val(this.txtanyotherpropwithoutcons562x.Text) + Conversion.Val(this.txtanyotherpropinadeqcons562x.Text));
    }

    /// <summary>
    /// txtInterestIncome is the sum of the savings, term deposit, tax refund, other interest and
    /// pass-through boxes, so 800, 1200, 0, 0 and 0 give 2000.
    /// </summary>
    private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
    {
      this.txtInterestIncome.Text = Conversions.ToString(Conversion.Val(this.txtOSbnksaving.Text) + Conversion.Val(this.txtOSTermDeposit.Text) + Conversion.Val(this.txtOSTaxRefund.Text) + Conversion.Val(this.txtOSotherinterest.Text) + Conversion.Val(this.txtOSPassInc.Text));
    }


        /// <summary>
        /// Like the other Label properties below, this one only stores and returns its field. The
        /// Synchronized setter takes the same instance lock as the wiring setters.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label1
        {
            get
            {
                return _Label1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label109
        {
            get
            {
                return _Label109;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label109 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label113
        {
            get
            {
                return _Label113;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label113 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label114
        {
            get
            {
                return _Label114;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label114 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label125
        {
            get
            {
                return _Label125;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label125 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label166
        {
            get
            {
                return _Label166;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label166 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label172
        {
            get
            {
                return _Label172;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label172 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label173
        {
            get
            {
                return _Label173;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label173 = value;
            }
        }

        /// <summary>
        /// Labels only store the control, so setting one changes no behaviour beyond which instance
        /// the field holds.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label174
        {
            get
            {
                return _Label174;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label174 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label181
        {
            get
            {
                return _Label181;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label181 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label182
        {
            get
            {
                return _Label182;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label182 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label183
        {
            get
            {
                return _Label183;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label183 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label184
        {
            get
            {
                return _Label184;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label184 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label190
        {
            get
            {
                return _Label190;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label190 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label196
        {
            get
            {
                return _Label196;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label196 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label197
        {
            get
            {
                return _Label197;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label197 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label198
        {
            get
            {
                return _Label198;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label198 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label199
        {
            get
            {
                return _Label199;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label199 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label200
        {
            get
            {
                return _Label200;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label200 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label203
        {
            get
            {
                return _Label203;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label203 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label218
        {
            get
            {
                return _Label218;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label218 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label219
        {
            get
            {
                return _Label219;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label219 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label22
        {
            get
            {
                return _Label22;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label22 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label221
        {
            get
            {
                return _Label221;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label221 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label24
        {
            get
            {
                return _Label24;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label24 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label25
        {
            get
            {
                return _Label25;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label25 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label26
        {
            get
            {
                return _Label26;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label26 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label265
        {
            get
            {
                return _Label265;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label265 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label267
        {
            get
            {
                return _Label267;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label267 = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label27
        {
            get
            {
                return _Label27;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label27 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label277
        {
            get
            {
                return _Label277;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label277 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label3
        {
            get
            {
                return _Label3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label4
        {
            get
            {
                return _Label4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label5
        {
            get
            {
                return _Label5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label5 = value;
            }
        }


        internal virtual System.Windows.Forms.Label Label6
        {
            get
            {
                return _Label6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label6 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label70
        {
            get
            {
                return _Label70;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label73
        {
            get
            {
                return _Label73;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label73 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label74
        {
            get
            {
                return _Label74;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label74 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label8
        {
            get
            {
                return _Label8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label8 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label9
        {
            get
            {
                return _Label9;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label9 = value;
            }
        }

        /// <summary>
        /// Tab page stored as is. Replacing it does not move its child controls.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage10
        {
            get
            {
                return _TabPage10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage10 = value;
            }
        }

        /// <summary>
        /// The TabPage properties follow the same store-and-return pattern as TabPage10 above.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage11
        {
            get
            {
                return _TabPage11;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage11 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage12
        {
            get
            {
                return _TabPage12;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage12 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage13
        {
            get
            {
                return _TabPage13;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage13 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage14
        {
            get
            {
                return _TabPage14;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage14 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage18
        {
            get
            {
                return _TabPage18;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage18 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage21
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

        /// <summary>
        /// The country list is stored as is, and selection changes raise nothing through this
        /// property.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboCountry
        {
            get
            {
                return _cboCountry;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboCountry = value;
            }
        }

        /// <summary>
        /// Residential status combo box with no handler attached, so changing it does not react
        /// through this property.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboResStatus
        {
            get
            {
                return _cboResStatus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboResStatus = value;
            }
        }

        /// <summary>
        /// Plain stored combo box with no SelectedIndexChanged wiring.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboReturnCode
        {
            get
            {
                return _cboReturnCode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboReturnCode = value;
            }
        }

        /// <summary>
        /// Plain stored combo box with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboReturnType
        {
            get
            {
                return _cboReturnType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboReturnType = value;
            }
        }

        /// <summary>
        /// The selection handler follows the stored combo. Its Text also fills the
        /// acknowledgement's Status bookmark.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboStatus
        {
            get
            {
                return _cboStatus;
            }

            // Assign through this property, not _cboStatus, so the selection handler stays
            // attached to the live combo box.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The same pattern, applied to SelectedIndexChanged rather than TextChanged.
                // cboStatus_SelectedIndexChanged follows whichever combo box is stored in the
                // field.
                EventHandler obj = cboStatus_SelectedIndexChanged;
                ComboBox _cboStatus = this._cboStatus;
                if (_cboStatus != null)
                {
                    // Detach from the previous combo box first. A replaced box would otherwise
                    // keep firing the status handler when its selection changes.
                    _cboStatus.SelectedIndexChanged -= obj;
                }

                this._cboStatus = value;
                _cboStatus = this._cboStatus;
                if (_cboStatus != null)
                {
                    // Wired only for a non-null box, so clearing cboStatus also stops the status
                    // handler.
                    _cboStatus.SelectedIndexChanged += obj;
                }
            }
        }

        /// <summary>
        /// Plain stored combo box. Its selection changes are not wired here, unlike cboStatus.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboTR
        {
            get
            {
                return _cboTR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboTR = value;
            }
        }

        /// <summary>
        /// Masked date box stored without event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskDOB
        {
            get
            {
                return _mskDOB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDOB = value;
            }
        }

        /// <summary>
        /// Masked box stored without wiring. Any date format is set by the mask on the control, not
        /// here.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate
        {
            get
            {
                return _mskNoticeDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskNoticeDate = value;
            }
        }

        /// <summary>
        /// Masked date box stored without event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskRetDate
        {
            get
            {
                return _mskRetDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskRetDate = value;
            }
        }

        /// <summary>
        /// Plain stored box with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtEmail2
        {
            get
            {
                return _txtEmail2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtEmail2 = value;
            }
        }

        /// <summary>
        /// Plain stored box with no validation or event wiring at this point.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtLLPIN
        {
            get
            {
                return _txtLLPIN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLLPIN = value;
            }
        }

        /// <summary>
        /// Plain stored box with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtMobileNo2
        {
            get
            {
                return _txtMobileNo2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtMobileNo2 = value;
            }
        }

        /// <summary>
        /// Plain stored box with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOldName
        {
            get
            {
                return _txtOldName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtOldName = value;
            }
        }

        /// <summary>
        /// The organisation name box is stored as is, with no handler attached.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOrgName
        {
            get
            {
                return _txtOrgName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtOrgName = value;
            }
        }

        /// <summary>
        /// Stored without wiring, so typing a PAN triggers nothing. The acknowledgement and print
        /// handlers read it only when clicked.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtPAN
        {
            get
            {
                return _txtPAN;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPAN = value;
            }
        }

        /// <summary>
        /// The receipt number box is stored as is, with no handler attached.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtReceiptNo
        {
            get
            {
                return _txtReceiptNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReceiptNo = value;
            }
        }

        /// <summary>
        /// Plain stored box. Tax-relief values typed here raise no handler through this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTaxReliefAY
        {
            get
            {
                return _txtTaxReliefAY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxReliefAY = value;
            }
        }

        /// <summary>
        /// Written by sprITR2SchdTR_Change with the column-4 sum of rows coded 90 or 90A.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotIncDTAAppl
        {
            get
            {
                return _txtTotIncDTAAppl;
            }

            // Assign through this property so the TextChanged handler moves with the control.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same rewiring for the income total where DTA is applicable. It keeps exactly one
                // subscription on whichever box is current.
                EventHandler obj = txtTotIncDTAAppl_TextChanged;
                TextBox _txtTotIncDTAAppl = this._txtTotIncDTAAppl;
                if (_txtTotIncDTAAppl != null)
                {
                    // The old box is detached before being replaced, so its later text changes no
                    // longer reach txtTotIncDTAAppl_TextChanged.
                    _txtTotIncDTAAppl.TextChanged -= obj;
                }

                this._txtTotIncDTAAppl = value;
                _txtTotIncDTAAppl = this._txtTotIncDTAAppl;
                if (_txtTotIncDTAAppl != null)
                {
                    _txtTotIncDTAAppl.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Written by sprITR2SchdTR_Change with the column-4 sum of rows coded 91.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotIncDTANotAppl
        {
            get
            {
                return _txtTotIncDTANotAppl;
            }

            // As with the other event-bearing boxes, assign through this property so the
            // TextChanged handler moves with the control.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same rewiring for the income total where DTA is not applicable. Each assignment
                // moves the single TextChanged subscription from the old box to the new one.
                EventHandler obj = txtTotIncDTANotAppl_TextChanged;
                TextBox _txtTotIncDTANotAppl = this._txtTotIncDTANotAppl;
                if (_txtTotIncDTANotAppl != null)
                {
                    // Without this removal, a discarded box would still raise
                    // txtTotIncDTANotAppl_TextChanged whenever its text changed.
                    _txtTotIncDTANotAppl.TextChanged -= obj;
                }

                this._txtTotIncDTANotAppl = value;
                _txtTotIncDTANotAppl = this._txtTotIncDTANotAppl;
                if (_txtTotIncDTANotAppl != null)
                {
                    _txtTotIncDTANotAppl.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Plain stored box. The tax-on-foreign-income total is not watched for changes here.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotTaxOnFSI
        {
            get
            {
                return _txtTotTaxOnFSI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotTaxOnFSI = value;
            }
        }

        /// <summary>
        /// Its handler copies the total straight into txtDeduction10A.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotal10AA
        {
            get
            {
                return _txtTotal10AA;
            }

            // A plain store would lose the TextChanged wiring when the designer or code assigns a
            // new box. This setter carries the subscription over, so every replacement must go
            // through the property rather than the backing field.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is taken into a local first so that the same delegate is removed
                // from the old box and added to the new one. Removing a delegate that was never
                // added does nothing, so the first assignment is harmless.
                EventHandler obj = txtTotal10AA_TextChanged;
                TextBox _txtTotal10AA = this._txtTotal10AA;
                if (_txtTotal10AA != null)
                {
                    // Unhook the box being replaced before the field changes. Otherwise the old
                    // control keeps calling txtTotal10AA_TextChanged, and a box assigned twice
                    // would run the handler twice per edit.
                    _txtTotal10AA.TextChanged -= obj;
                }

                this._txtTotal10AA = value;
                // This reads the field back after the assignment, so the handler is attached to
                // exactly what was stored. A null value leaves no box wired.
                _txtTotal10AA = this._txtTotal10AA;
                if (_txtTotal10AA != null)
                {
                    _txtTotal10AA.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Unlike txtTotalTCS, this total has no handler attached. Changing its text triggers
        /// nothing through this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalAdvanceTax
        {
            get
            {
                return _txtTotalAdvanceTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAdvanceTax = value;
            }
        }

        /// <summary>
        /// Its handler mirrors the total into txtTCSPaid as a number.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalTCS
        {
            get
            {
                return _txtTotalTCS;
            }

            // Assigning _txtTotalTCS directly would skip the unhook/hook steps, leaving the
            // handler on a stale control or on none.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same rewiring as txtTotal10AA, here for txtTotalTCS_TextChanged. The handler
                // only follows the box that is stored in _txtTotalTCS at that moment.
                EventHandler obj = txtTotalTCS_TextChanged;
                TextBox _txtTotalTCS = this._txtTotalTCS;
                if (_txtTotalTCS != null)
                {
                    // The old box is unhooked first, so replacing the control never leaves two
                    // boxes raising the TCS handler.
                    _txtTotalTCS.TextChanged -= obj;
                }

                this._txtTotalTCS = value;
                _txtTotalTCS = this._txtTotalTCS;
                if (_txtTotalTCS != null)
                {
                    // The handler is attached only when the new value is not null. Assigning null
                    // detaches the current box and leaves nothing wired.
                    _txtTotalTCS.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// The refund total is a plain stored box with no TextChanged handler, so edits here do not
        /// trigger other code through this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalTaxRefund
        {
            get
            {
                return _txtTotalTaxRefund;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalTaxRefund = value;
            }
        }

        /// <summary>
        /// Plain stored box with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTxReliefUS90A
        {
            get
            {
                return _txtTxReliefUS90A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTxReliefUS90A = value;
            }
        }

        /// <summary>
        /// Plain pass-through to _txtUD1 with no event wiring. Replacing the box needs no extra
        /// steps.
        /// </summary>
        internal virtual TextBox txtUD1
        {
            get
            {
                return _txtUD1;
            }

            // Synchronized locks on this form instance for the duration of the setter. Every other
            // setter in the class holds the same lock, so control swaps never interleave with one
            // another. The getters are not locked.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD1 = value;
            }
        }


        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtTotIncDTAAppl_TextChanged(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtTotIncDTANotAppl_TextChanged(object sender, global::System.EventArgs e)
        {
        }

        /// <summary>
        /// Copies the total into txtDeduction10A exactly as typed, with no Val step, so a blank
        /// total leaves the deduction box blank.
        /// </summary>
        private void txtTotal10AA_TextChanged(object sender, EventArgs e)
        {
            txtDeduction10A.Text = txtTotal10AA.Text;
        }

        /// <summary>
        /// A total of "1250" stays "1250", and "1,250" becomes "1" because Val stops at the comma.
        /// </summary>
        private void txtTotalTCS_TextChanged(System.Object sender, System.EventArgs e)
        {
            // Val normalises the TCS total, so the empty text set at the start of a recalculation
            // shows as 0 here.
            txtTCSPaid.Text = Conversions.ToString( Conversion.Val(txtTotalTCS.Text));
        }
    }
}
