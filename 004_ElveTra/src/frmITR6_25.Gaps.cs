/*
 * Holds the updated-return side of the ITR-6 form: it builds the acknowledgement Word document,
 * keeps grid and text-box totals current as cells change, and exposes the wired properties behind
 * the updated-return tax boxes. Most handlers read cells and boxes with Conversion.Val, so blank
 * or non-numeric input counts as zero, and they write results back into boxes or other cells that
 * further handlers may read. The updated-return chain starts at the two aggregate liability boxes,
 * the 234F box or the percentage combo. It runs through the additional-tax handler into net
 * payable and then tax due, and that order has to hold. The grids share a few small patterns:
 * Advance adds a row, MouseDown records the active grid, and Enter and Leave resize through the
 * module's helpers.
 */
using BriteRex.API21;
using ElvaTec;
using ElveTra.My;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Drawing.Printing;
using System.Drawing;
using System.IO.Compression;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Security;
using System.Windows.Forms;
using System.Xml.Serialization;
using System;
using Word = Microsoft.Office.Interop.Word;
using static ElvaTec.clsLogin;

// Members that the files of frmITR6_25 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR6_25
    {

        /// <summary>
        /// Builds the ITR-6U acknowledgement. It opens the template in the Report folder under the
        /// startup path and fills named bookmarks from the form's boxes and grids. It then saves a
        /// .docx under ITRWord and either converts it to PDF or opens it. Any exception, including
        /// a bookmark the template lacks or a folder that is not there, lands in the catch block,
        /// which logs it, reports it and resets the cursor.
        /// </summary>
        private void PicNonEReturnAckno_Click(object sender, System.EventArgs e)
        {

            // Clears the Visual Basic Err state before any work starts. The catch block sets it
            // with SetProjectError and clears it again once the error has been reported.
            Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();

            try
            {
                // The PAN is split into ten bookmarks and also names the output file, so an empty
                // PAN stops the handler before the cursor changes or any document is opened. The
                // comparison is binary and exact, so a PAN made only of spaces passes this check.
                if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(txtPAN.Text, "", false) == 0)
                {
                    Microsoft.VisualBasic.Interaction.MsgBox("Enter PAN of the Assessee after that click here.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly, null);
                    return;
                }

                // From here on, the cursor is put back to Default both at the end of the try block
                // and in the catch block.
                Cursor = Cursors.WaitCursor;

                // FormatType.Docx tells DocIO how to read the template, so the path needs no
                // extension. The path is built by plain concatenation with a backslash onto
                // StartupPath.
                var wordDocument = new Syncfusion.DocIO.DLS.WordDocument(System.Windows.Forms.Application.StartupPath + @"\Report\Acknowledgement20U", Syncfusion.DocIO.FormatType.Docx);
                // The navigator acts as a cursor. Each MoveToBookmark sets the position and the
                // following InsertText writes there, so each Move and Insert pair must stay
                // together and in that order.
                var bookmarksNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(wordDocument);

                // One format object is built and reused. Only the inserts that chain
                // ApplyCharacterFormat get bold 11-point Times New Roman, and every other insert
                // is left as InsertText produces it.
                var characterFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument);

                characterFormat.Bold = true;
                characterFormat.FontSize = 11f;
                characterFormat.FontName = "Times New Roman";

                // The AY and FY bookmarks both receive the trimmed assessment-year string from
                // TPITRMod1.strAY, and only the FY insert is styled.
                bookmarksNavigator.MoveToBookmark("AY");
                bookmarksNavigator.InsertText(TPITRMod1.strAY.Trim());

                bookmarksNavigator.MoveToBookmark("FY");
                bookmarksNavigator.InsertText(TPITRMod1.strAY.Trim()).ApplyCharacterFormat(characterFormat);

                // The assessee name fills two bookmarks. The first gets it trimmed and the second
                // gets it exactly as typed, including any leading or trailing spaces.
                bookmarksNavigator.MoveToBookmark("ReceivedWithanks");
                bookmarksNavigator.InsertText(txtAssesseeName.Text.Trim());

                bookmarksNavigator.MoveToBookmark("LastName");
                bookmarksNavigator.InsertText(txtAssesseeName.Text);

                // The form number is fixed text and does not depend on any input on the form.
                bookmarksNavigator.MoveToBookmark("FormNumber");
                bookmarksNavigator.InsertText("ITR-6U");

                // Status and the filed-under bookmark take each combo's displayed text, not its
                // index, so a combo with nothing chosen writes an empty string.
                bookmarksNavigator.MoveToBookmark("Status");
                bookmarksNavigator.InsertText(cboCompanyType.Text);

                bookmarksNavigator.MoveToBookmark("filed_us");
                bookmarksNavigator.InsertText(cboReturnCode.Text);

                bookmarksNavigator.MoveToBookmark("eAckNo");
                bookmarksNavigator.InsertText(txtReceiptNo.Text);

                // Strings.Mid is 1-based and returns an empty string once the start is past the
                // end, so a short PAN leaves its trailing boxes blank instead of throwing. For
                // "ABCDE1234F", PAN1 gets "A" and PAN10 gets "F", and any characters after the
                // tenth are never written.
                bookmarksNavigator.MoveToBookmark("PAN1");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 1, 1));

                bookmarksNavigator.MoveToBookmark("PAN2");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 2, 1));

                bookmarksNavigator.MoveToBookmark("PAN3");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 3, 1));

                bookmarksNavigator.MoveToBookmark("PAN4");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 4, 1));

                bookmarksNavigator.MoveToBookmark("PAN5");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 5, 1));

                bookmarksNavigator.MoveToBookmark("PAN6");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 6, 1));

                bookmarksNavigator.MoveToBookmark("PAN7");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 7, 1));

                bookmarksNavigator.MoveToBookmark("PAN8");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 8, 1));

                bookmarksNavigator.MoveToBookmark("PAN9");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 9, 1));

                bookmarksNavigator.MoveToBookmark("PAN10");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPAN.Text, 10, 1));

                // The four address lines map one to one onto the template's address bookmarks,
                // unstyled and untrimmed.
                bookmarksNavigator.MoveToBookmark("FlatDoorBuilding");
                bookmarksNavigator.InsertText(txtAddress1.Text);

                bookmarksNavigator.MoveToBookmark("NameOfPremises");
                bookmarksNavigator.InsertText(txtAddress2.Text);

                bookmarksNavigator.MoveToBookmark("RoadStreet");
                bookmarksNavigator.InsertText(txtAddress3.Text);

                bookmarksNavigator.MoveToBookmark("AreaLocality");
                bookmarksNavigator.InsertText(txtAddress4.Text);

                bookmarksNavigator.MoveToBookmark("TownCity");
                bookmarksNavigator.InsertText(txtCity.Text);

                bookmarksNavigator.MoveToBookmark("State");
                bookmarksNavigator.InsertText(cboState.Text);

                bookmarksNavigator.MoveToBookmark("Country");
                bookmarksNavigator.InsertText(cboCountry.Text);

                // The PIN is split one character per box in the same way as the PAN, so a PIN
                // shorter than six characters leaves the last boxes blank and a longer one drops
                // its extra characters.
                bookmarksNavigator.MoveToBookmark("PIN1");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPIN.Text, 1, 1));

                bookmarksNavigator.MoveToBookmark("PIN2");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPIN.Text, 2, 1));

                bookmarksNavigator.MoveToBookmark("PIN3");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPIN.Text, 3, 1));

                bookmarksNavigator.MoveToBookmark("PIN4");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPIN.Text, 4, 1));

                bookmarksNavigator.MoveToBookmark("PIN5");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPIN.Text, 5, 1));

                bookmarksNavigator.MoveToBookmark("PIN6");
                bookmarksNavigator.InsertText(Microsoft.VisualBasic.Strings.Mid(txtPIN.Text, 6, 1));

                // Resolves the local host name and keeps one IPv4 address for the IPAddress
                // bookmark. If the host has none, the bookmark gets an empty string. A DNS failure
                // throws into the catch block, so no document is saved.
                string strIPAddress = string.Empty;
                System.Net.IPAddress[] ipv4Addresses = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
                foreach (System.Net.IPAddress ipA in ipv4Addresses)
                {
                    // InterNetwork is the IPv4 family and IPv6 entries are skipped. Each match
                    // overwrites the last one, so with two IPv4 adapters the later address in
                    // AddressList is the one printed.
                    if (ipA.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                        strIPAddress = ipA.ToString();
                }

                // The date is written as the masked box's Text returns it, so its layout follows
                // the box's mask and format settings, not a fixed date format.
                bookmarksNavigator.MoveToBookmark("AckDate");
                bookmarksNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("IPAddress");
                bookmarksNavigator.InsertText(strIPAddress).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("AckPan");
                bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("VerifiedPerson");
                bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterFormat);

                // Ack1a adds columns 3, 6 and 7 of row 14 of the losses grid through Val, so
                // blanks count as 0. For example 1000 + 0 + 250 prints "1250", and this insert is
                // not styled.
                bookmarksNavigator.MoveToBookmark("Ack1a");
                bookmarksNavigator.InsertText((Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 7].Value)).ToString());

                bookmarksNavigator.MoveToBookmark("Ack1b");
                // Ack1b, Ack1b1, Ack1f and Ack1i copy box text as typed, while Ack1e, Ack1g and
                // Ack1h pass through Val first. A blank box therefore prints as nothing in the
                // first group and as "0" in the second.
                bookmarksNavigator.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1b1");
                bookmarksNavigator.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1e");
                // Val also strips any non-numeric tail, so a box holding "4500abc" prints as 4500.
                bookmarksNavigator.InsertText(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text).ToString()).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1f");
                bookmarksNavigator.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1g");
                bookmarksNavigator.InsertText(Conversion.Val(txtITRUNetAmtPayable.Text).ToString()).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1h");
                bookmarksNavigator.InsertText(Conversion.Val(txtITRUTax140B.Text).ToString()).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1i");
                bookmarksNavigator.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(characterFormat);
                // The output name is the PAN followed by the first four characters of strAY and
                // "_ITR6U_Ack.docx". With PAN ABCDE1234F and strAY "2025-26" this gives
                // ABCDE1234F2025_ITR6U_Ack.docx. The ITRWord folder is not created here, so it
                // must already exist.
                wordDocument.Save(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR6U_Ack.docx");
                // chkPDF picks the output. When checked, the saved document is handed to
                // conversion. Otherwise it is opened as a Word file.
                if (chkPDF.Checked)
                {
                    // ConvertPDF gets the same path as the saved file but without the ".docx"
                    // extension.
                    TPITRMod1.ConvertPDF(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR6U_Ack");
                }
                else
                {
                    // Process.Start on a document path opens it with whatever program is
                    // registered for .docx on this machine.
                    System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR6U_Ack.docx");
                }

                // The cursor returns to normal only after the conversion or the shell open has
                // returned.
                Cursor = Cursors.Default;
            }

            catch (Exception exc)
            {

                // SetProjectError places the exception into the Visual Basic Err object before the
                // logging calls run, and ClearProjectError empties it again at the end.
                Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(exc);
                Cursor = Cursors.Default;
                // LogError takes the location by ref, so it has to be passed through a local
                // variable rather than as a literal.
                string initstrerrlog = "frmITR5 - PicNonEReturnAckno_Click";
                ClsError.LogError(ref initstrerrlog);
                ClsError.ReportErrors();
                Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();

            }

        }
        /// <summary>
        /// These private fields hold the form's controls and none of them has an initializer here,
        /// so each one stays null until something assigns a control to it.
        /// </summary>
        private Button _Button100;

        private Button _Button101;

        private Button _Button3;

        private Button _Button92;

        private Button _Button97;

        private Button _Button98;

        private Button _Button99;

        private System.Windows.Forms.CheckBox _CBBFLAEditFlag;

        private System.Windows.Forms.CheckBox _CBCYLAEditFlag;

        private System.Windows.Forms.CheckBox _Chkmanual;

        private System.Windows.Forms.CheckBox _ChkuploadITR;

        private global::System.Windows.Forms.ComboBox _ComboBox1;

        private global::System.Windows.Forms.ComboBox _ComboBox2;

        private FarPoint.Win.Spread.FpSpread _FpSpread100;

        private FarPoint.Win.Spread.FpSpread _FpSpread101;

        private FarPoint.Win.Spread.FpSpread _FpSpread4;

        private global::FarPoint.Win.Spread.FpSpread _FpSpread5;

        private FpSpread _FpSpread7;

        private FpSpread _FpSpread9;

        private FarPoint.Win.Spread.FpSpread _FpSpread92;

        private FarPoint.Win.Spread.FpSpread _FpSpread97;

        private FarPoint.Win.Spread.FpSpread _FpSpread98;

        private FarPoint.Win.Spread.FpSpread _FpSpread99;

        private Label _Label100;

        private Label _Label102;

        private System.Windows.Forms.Label _Label109;

        private Label _Label110;

        private Label _Label111;

        private global::System.Windows.Forms.Label _Label112;

        private global::System.Windows.Forms.Label _Label116;

        private System.Windows.Forms.Label _Label117;

        private System.Windows.Forms.Label _Label118;

        private System.Windows.Forms.Label _Label119;

        private System.Windows.Forms.Label _Label120;

        private System.Windows.Forms.Label _Label121;

        private Label _Label124;

        private Label _Label132;

        private Label _Label133;

        private Label _Label134;

        private Label _Label135;

        private Label _Label136;

        private Label _Label143;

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

        private System.Windows.Forms.Label _Label155;

        private System.Windows.Forms.Label _Label156;

        private System.Windows.Forms.Label _Label157;

        private System.Windows.Forms.Label _Label158;

        private System.Windows.Forms.Label _Label159;

        private Label _Label16;

        private System.Windows.Forms.Label _Label161;

        private Label _Label163;

        private Label _Label164;

        private Label _Label165;

        private Label _Label174;

        private System.Windows.Forms.Label _Label175;

        private System.Windows.Forms.Label _Label177;

        private Label _Label180;

        private Label _Label186;

        private Label _Label187;

        private Label _Label188;

        private Label _Label189;

        private Label _Label193;

        private Label _Label197;

        private Label _Label199;

        private Label _Label201;

        private Label _Label222;

        private System.Windows.Forms.Label _Label232;

        private System.Windows.Forms.Label _Label233;

        private System.Windows.Forms.Label _Label234;

        private System.Windows.Forms.Label _Label235;

        private System.Windows.Forms.Label _Label236;

        private Label _Label266;

        private Label _Label269;

        private System.Windows.Forms.Label _Label280;

        private System.Windows.Forms.Label _Label281;

        private System.Windows.Forms.Label _Label282;

        private System.Windows.Forms.Label _Label283;

        private System.Windows.Forms.Label _Label284;

        private System.Windows.Forms.Label _Label285;

        private System.Windows.Forms.Label _Label286;

        private System.Windows.Forms.Label _Label287;

        private System.Windows.Forms.Label _Label289;

        private Label _Label290;

        private Label _Label312;

        private Label _Label313;

        private Label _Label314;

        private Label _Label315;

        private Label _Label316;

        private Label _Label317;

        private Label _Label318;

        private Label _Label319;

        private Label _Label320;

        private Label _Label321;

        private Label _Label322;

        private Label _Label323;

        private Label _Label324;

        private Label _Label325;

        private Label _Label326;

        private Label _Label327;

        private Label _Label328;

        private Label _Label329;

        private Label _Label330;

        private Label _Label331;

        private Label _Label332;

        private Label _Label333;

        private Label _Label334;

        private Label _Label335;

        private Label _Label336;

        private Label _Label337;

        private Label _Label338;

        private Label _Label339;

        private Label _Label34;

        private Label _Label340;

        private Label _Label341;

        private Label _Label342;

        private global::System.Windows.Forms.Label _Label343;

        private global::System.Windows.Forms.Label _Label344;

        private global::System.Windows.Forms.Label _Label345;

        private global::System.Windows.Forms.Label _Label346;

        private global::System.Windows.Forms.Label _Label347;

        private global::System.Windows.Forms.Label _Label348;

        private System.Windows.Forms.Label _Label349;

        private Label _Label35;

        private global::System.Windows.Forms.Label _Label351;

        private global::System.Windows.Forms.Label _Label352;

        private global::System.Windows.Forms.Label _Label353;

        private Label _Label354;

        private global::System.Windows.Forms.Label _Label356;

        private System.Windows.Forms.Label _Label358;

        private Label _Label36;

        private System.Windows.Forms.Label _Label362;

        private System.Windows.Forms.Label _Label363;

        private System.Windows.Forms.Label _Label364;

        private System.Windows.Forms.Label _Label365;

        private System.Windows.Forms.Label _Label366;

        private System.Windows.Forms.Label _Label369;

        private Label _Label37;

        private Label _Label379;

        private Label _Label38;

        private Label _Label385;

        private Label _Label386;

        private Label _Label387;

        private Label _Label388;

        private Label _Label39;

        private Label _Label390;

        private Label _Label391;

        private System.Windows.Forms.Label _Label392;

        private System.Windows.Forms.Label _Label393;

        private System.Windows.Forms.Label _Label395;

        private Label _Label396;

        private System.Windows.Forms.Label _Label397;

        private Label _Label398;

        private Label _Label40;

        private System.Windows.Forms.Label _Label400;

        private System.Windows.Forms.Label _Label401;

        private System.Windows.Forms.Label _Label402;

        private System.Windows.Forms.Label _Label403;

        private System.Windows.Forms.Label _Label404;

        private Label _Label41;

        private Label _Label42;

        private System.Windows.Forms.Label _Label421;

        private System.Windows.Forms.Label _Label422;

        private System.Windows.Forms.Label _Label423;

        private System.Windows.Forms.Label _Label426;

        private System.Windows.Forms.Label _Label427;

        private System.Windows.Forms.Label _Label428;

        private System.Windows.Forms.Label _Label429;

        private Label _Label43;

        private System.Windows.Forms.Label _Label430;

        private System.Windows.Forms.Label _Label431;

        private System.Windows.Forms.Label _Label432;

        private System.Windows.Forms.Label _Label433;

        private System.Windows.Forms.Label _Label434;

        private System.Windows.Forms.Label _Label435;

        private System.Windows.Forms.Label _Label436;

        private Label _Label44;

        private Label _Label45;

        private Label _Label46;

        private System.Windows.Forms.Label _Label462;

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

        private System.Windows.Forms.Label _Label491;

        private System.Windows.Forms.Label _Label492;

        private System.Windows.Forms.Label _Label493;

        private System.Windows.Forms.Label _Label494;

        private System.Windows.Forms.Label _Label495;

        private System.Windows.Forms.Label _Label496;

        private System.Windows.Forms.Label _Label497;

        private System.Windows.Forms.Label _Label498;

        private System.Windows.Forms.Label _Label499;

        private Label _Label50;

        private System.Windows.Forms.Label _Label500;

        private System.Windows.Forms.Label _Label502;

        private System.Windows.Forms.Label _Label503;

        private System.Windows.Forms.Label _Label504;

        private System.Windows.Forms.Label _Label505;

        private System.Windows.Forms.Label _Label506;

        private System.Windows.Forms.Label _Label507;

        private System.Windows.Forms.Label _Label508;

        private System.Windows.Forms.Label _Label509;

        private Label _Label51;

        private System.Windows.Forms.Label _Label510;

        private System.Windows.Forms.Label _Label511;

        private System.Windows.Forms.Label _Label512;

        private System.Windows.Forms.Label _Label514;

        private System.Windows.Forms.Label _Label515;

        private System.Windows.Forms.Label _Label516;

        private Label _Label52;

        private Label _Label53;

        private Label _Label54;

        private Label _Label55;

        private Label _Label56;

        private System.Windows.Forms.Label _Label568;

        private Label _Label57;

        private System.Windows.Forms.Label _Label572;

        private System.Windows.Forms.Label _Label573;

        private Label _Label58;

        private System.Windows.Forms.Label _Label582;

        private Label _Label59;

        private Label _Label60;

        private Label _Label61;

        private System.Windows.Forms.Label _Label63;

        private Label _Label64;

        private Label _Label69;

        private Label _Label71;

        private Label _Label78;

        private Label _Label80;

        private Label _Label81;

        private Label _Label82;

        private Label _Label91;

        private System.Windows.Forms.LinkLabel _LinkLabel1;

        private Panel _Panel103;

        private Panel _Panel104;

        private Panel _Panel105;

        private Panel _Panel106;

        private Panel _Panel22;

        private System.Windows.Forms.PictureBox _PicDSC;

        private PictureBox _PicFillFrmComputation;

        private PictureBox _PicNonEReturnAckno;

        private PictureBox _PicPrint;

        private PictureBox _PicValidateData;

        private FarPoint.Win.Spread.SheetView _SheetView1;

        private FarPoint.Win.Spread.SheetView _SheetView5;

        private global::FarPoint.Win.Spread.SheetView _SheetView6;

        private SheetView _SheetView8;

        private SheetView _SheetView9;

        private TabPage _TabPage3;

        private TabPage _TabPage4;

        private TextBox _TextBox20;

        private TextBox _TextBox21;

        private TextBox _TextBox22;

        private TextBox _TextBox23;

        private TextBox _TextBox24;

        private TextBox _TextBox25;

        private TextBox _TextBox26;

        private TextBox _TextBox27;

        private TextBox _TextBox28;

        private TextBox _TextBox29;

        private TextBox _TextBox30;

        private TextBox _TextBox31;

        private TextBox _TextBox32;

        private TextBox _TextBox33;

        private TextBox _TextBox34;

        private TextBox _TextBox35;

        private TextBox _TextBox36;

        private TextBox _TextBox37;

        private TextBox _TextBox38;

        private TextBox _TextBox39;

        private TextBox _TextBox40;

        private TextBox _TextBox41;

        private TextBox _TextBox42;

        private global::System.Windows.Forms.TextBox _TextBox43;

        private global::System.Windows.Forms.TextBox _TextBox44;

        private global::System.Windows.Forms.TextBox _TextBox45;

        private global::System.Windows.Forms.TextBox _TextBox46;

        private TextBox _TextBox48;

        private TextBox _TextBox54;

        private Button _btnLTCG9;

        private Button _btnSTCG4;

        private global::System.Windows.Forms.Button _btnTenantDetails;

        private ComboBox _cboFPI;

        private System.Windows.Forms.ComboBox _cboITRDueDate;

        private ComboBox _cboPLAcctFlg;

        private ComboBox _cboPLAcntPrepAsperAGM;

        private ComboBox _cboPLAcntPrepSchedVICompAct;

        private System.Windows.Forms.ComboBox _cboWhetherMSME;

        private global::System.Windows.Forms.ComboBox _cboYNOutsideIndia;

        private System.Windows.Forms.CheckBox _chk44ABOther;

        private System.Windows.Forms.CheckBox _chk44ABsales;

        private System.Windows.Forms.CheckBox _chk44BB;

        private System.Windows.Forms.CheckBox _chkAutoCalculatrDEM;

        private System.Windows.Forms.CheckBox _chkERI;

        private System.Windows.Forms.CheckBox _chkEditGCSetoff;

        private System.Windows.Forms.CheckBox _chkPDF;

        private System.Windows.Forms.CheckBox _chkprintdate;

        private global::System.Windows.Forms.GroupBox _grbTenant;

        private global::System.Windows.Forms.GroupBox _grpITR2CoOwnProperty;

        private System.Windows.Forms.Label _lblDDTPayment;

        private System.Windows.Forms.Label _lblDITLogin;

        private Label _lblFillFrom;

        private System.Windows.Forms.ToolStripMenuItem _mnuDeleteRow;

        private System.Windows.Forms.ToolStripMenuItem _mnuInsertRow;

        private System.Windows.Forms.ContextMenuStrip _mnuOption;

        private System.Windows.Forms.ToolStripMenuItem _mnuPreview;

        private System.Windows.Forms.ToolStripMenuItem _mnuPrint;

        private System.Windows.Forms.MaskedTextBox _mskDateOfReg;

        private System.Windows.Forms.MaskedTextBox _mskLEIDate;

        private PictureBox _picValidateJson;

        private Panel _pnlLTCG9;

        private Panel _pnlstcg4;

        private FarPoint.Win.Spread.FpSpread _spr115TDPaymentDetails;

        private FarPoint.Win.Spread.SheetView _spr115TDPaymentDetails_Sheet1;

        private FpSpread _spr80GGA;

        private SheetView _spr80GGA_Sheet1;

        private FpSpread _spr80RA;

        private SheetView _spr80RA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprAuditReport;

        private FarPoint.Win.Spread.SheetView _sprAuditReport_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprBBS;

        private FarPoint.Win.Spread.FpSpread _sprBBSDetail;

        private FarPoint.Win.Spread.SheetView _sprBBSDetail_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprBBS_Sheet1;

        private FpSpread _sprCGDeduction54D;

        private SheetView _sprCGDeduction54D_Sheet1;

        private FpSpread _sprCGDeduction54EC;

        private SheetView _sprCGDeduction54EC_Sheet1;

        private FpSpread _sprCGDeduction54G;

        private FpSpread _sprCGDeduction54GA;

        private SheetView _sprCGDeduction54GA_Sheet1;

        private SheetView _sprCGDeduction54G_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprCGSetOffLOsses;

        private global::FarPoint.Win.Spread.SheetView _sprCGSetOffLOsses_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprCurrYearSetoff;

        private FarPoint.Win.Spread.SheetView _sprCurrYearSetoff_Sheet1;

        private FpSpread _sprDeduct9;

        private SheetView _sprDeduct9_Sheet1;

        private FpSpread _sprEIagri;

        private SheetView _sprEIagri_Sheet1;

        private FpSpread _sprEmtDTAA;

        private SheetView _sprEmtDTAA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprHPInterest;

        private FarPoint.Win.Spread.SheetView _sprHPInterest_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprHouseProperty;

        private global::FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;

        private global::FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;

        private FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;

        private global::FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;

        private global::FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;

        private global::FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprITR2SchFAG;

        private global::FarPoint.Win.Spread.SheetView _sprITR2SchFAG_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;

        private global::FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;

        private FpSpread _sprLTCG;

        private FarPoint.Win.Spread.FpSpread _sprLTCGLand;

        private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

        private SheetView _sprLTCG_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprMAT;

        private FarPoint.Win.Spread.FpSpread _sprMAT15;

        private FarPoint.Win.Spread.FpSpread _sprMATC;

        private FarPoint.Win.Spread.SheetView _sprMATC_Sheet1;

        private FarPoint.Win.Spread.SheetView _sprMAT_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOS2;

        private FarPoint.Win.Spread.SheetView _sprOS2_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;

        private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSOther;

        private FarPoint.Win.Spread.SheetView _sprOSOther_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprOSSI;

        private FarPoint.Win.Spread.SheetView _sprOSSI_Sheet1;

        private FpSpread _sprOtherExemptDetails;

        private FarPoint.Win.Spread.FpSpread _sprPTI;

        private FarPoint.Win.Spread.SheetView _sprPTI_Sheet1;

        private SheetView _sprSTCG3_Sheet1;

        private FpSpread _sprSTCG4;

        private SheetView _sprSTCG4_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSTCGLand;

        private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchBA;

        private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchICDS;

        private FarPoint.Win.Spread.SheetView _sprSchICDS_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchIFPartenerDetail;

        private FarPoint.Win.Spread.SheetView _sprSchIFPartenerDetail_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;

        private FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprSetoffBfLosses;

        private FarPoint.Win.Spread.SheetView _sprSetoffBfLosses_Sheet1;

        private FarPoint.Win.Spread.FpSpread _sprTPSAPaymentDetails;

        private FarPoint.Win.Spread.SheetView _sprTPSAPaymentDetails_Sheet1;

        private global::FarPoint.Win.Spread.FpSpread _sprTenantDetails;

        private global::FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;

        private TextBox _txt80GGACash;

        private TextBox _txt80GGADonation;

        private TextBox _txt80GGAEligibleDon;

        private TextBox _txt80GGAOthMode;

        private TextBox _txt80RACash;

        private TextBox _txt80RADonation;

        private TextBox _txt80RAEligibleDon;

        private TextBox _txt80RAOthMode;

        private System.Windows.Forms.TextBox _txt92EAckNo;

        private System.Windows.Forms.TextBox _txtActRegsRequired;

        private System.Windows.Forms.TextBox _txtAdditionalIncTax18PercAbove;

        private TextBox _txtAgriIncome;

        private TextBox _txtAmtDonationA;

        private TextBox _txtAmtDonationB;

        private TextBox _txtAmtDonationC;

        private TextBox _txtAmtDonationD;

        private TextBox _txtAmtMATLiabAllAssYrAvailSubseqYr;

        private TextBox _txtAmtOfTaxWithCred;

        private System.Windows.Forms.TextBox _txtAmtPrimaryAdjUs92CE_2A;

        private TextBox _txtAmtTaxCredUs115JAA;

        private System.Windows.Forms.TextBox _txtAuditReportAckNo;

        private System.Windows.Forms.TextBox _txtAuditReportUDIN;

        private System.Windows.Forms.ComboBox _txtAuditorName;

        private TextBox _txtBalanceAftSetOff;

        private System.Windows.Forms.TextBox _txtBalanceRaceHorseIncome;

        private TextBox _txtBalanceTotalIncome;

        private TextBox _txtBfLossesSetOff;

        private System.Windows.Forms.TextBox _txtCGC2;

        private System.Windows.Forms.TextBox _txtCGC3;

        private TextBox _txtCGIncome;

        private TextBox _txtCIN;

        private TextBox _txtCashDonationA;

        private TextBox _txtCashDonationB;

        private System.Windows.Forms.TextBox _txtCashDonationC;

        private TextBox _txtCashDonationd;

        private System.Windows.Forms.TextBox _txtDTAA;

        private System.Windows.Forms.TextBox _txtDeductionSec57RaceHorse;

        private System.Windows.Forms.TextBox _txtDepreciationSec57;

        private System.Windows.Forms.TextBox _txtDividend22f;

        private System.Windows.Forms.TextBox _txtDividendsIncome;

        private TextBox _txtELgAmtDonationA;

        private TextBox _txtELgAmtDonationB;

        private TextBox _txtELgAmtDonationC;

        private TextBox _txtELgAmtDonationD;

        private TextBox _txtExemptDTAA;

        private TextBox _txtExemptPass;

        private System.Windows.Forms.TextBox _txtExpensesSec57;

        private TextBox _txtGrossTaxPayable;

        private TextBox _txtGrossTotalIncome;

        private System.Windows.Forms.TextBox _txtHPArrears;

        private TextBox _txtHPIncome;

        private System.Windows.Forms.TextBox _txtHealthEducationCess;

        private TextBox _txtIncChargeableNormalRate;

        private System.Windows.Forms.TextBox _txtIncChrgAtSpecialRate;

        private TextBox _txtIncSplRate;

        private System.Windows.Forms.TextBox _txtIncomeFrmOthSrc;

        private System.Windows.Forms.TextBox _txtIntemediaryName;

        private System.Windows.Forms.TextBox _txtInterestIncome;

        private System.Windows.Forms.TextBox _txtIntermediaryCity;

        private System.Windows.Forms.TextBox _txtLEINumber;

        private TextBox _txtLTCG;

        private System.Windows.Forms.TextBox _txtLTCG125Per;

        private TextBox _txtLTCG15Per;

        private TextBox _txtLTCG20Per;

        private TextBox _txtLossesOfCrYear;

        private TextBox _txtLossesOfCurrentYear;

        private System.Windows.Forms.TextBox _txtMSMERegNo;

        private TextBox _txtNetAgriIncRelateToRule7;

        private System.Windows.Forms.TextBox _txtNetTaxPayable;

        private System.Windows.Forms.TextBox _txtNumberOfFirms;

        private System.Windows.Forms.TextBox _txtOS562xii;

        private System.Windows.Forms.TextBox _txtOS68;

        private System.Windows.Forms.TextBox _txtOS69;

        private System.Windows.Forms.TextBox _txtOS69A;

        private System.Windows.Forms.TextBox _txtOS69B;

        private System.Windows.Forms.TextBox _txtOS69C;

        private System.Windows.Forms.TextBox _txtOS69D;

        private System.Windows.Forms.TextBox _txtOSDed58;

        private System.Windows.Forms.TextBox _txtOSDed58RaceHor;

        private System.Windows.Forms.TextBox _txtOSDed59;

        private System.Windows.Forms.TextBox _txtOSDed59RaceHor;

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

        private TextBox _txtOthDonationA;

        private TextBox _txtOthDonationB;

        private System.Windows.Forms.TextBox _txtOthDonationC;

        private TextBox _txtOthDonationD;

        private System.Windows.Forms.TextBox _txtOtherGrossIncome;

        private TextBox _txtOtherIncome;

        private System.Windows.Forms.TextBox _txtOtherIncomeOthSource;

        private System.Windows.Forms.TextBox _txtOtherSourceIncome;

        private TextBox _txtRaceHorseIncome;

        private System.Windows.Forms.TextBox _txtRawdiambusiness;

        private TextBox _txtRebate;

        private TextBox _txtRebate87A;

        private System.Windows.Forms.TextBox _txtReceiptRaceHorse;

        private System.Windows.Forms.TextBox _txtRegNo;

        private TextBox _txtRelief89;

        private System.Windows.Forms.TextBox _txtRentalIncome;

        private TextBox _txtSEBIRegNo;

        private TextBox _txtSTCG15Per;

        private System.Windows.Forms.TextBox _txtSTCG20Per;

        private TextBox _txtSTCG30Per;

        private TextBox _txtSTGCAppRate;

        private TextBox _txtSchICDSTotal;

        private TextBox _txtSchICDSTotalNegative;

        private System.Windows.Forms.TextBox _txtSchPTIIncome;

        private System.Windows.Forms.TextBox _txtSchPTITDS;

        private TextBox _txtSchSITotalIncome;

        private TextBox _txtSplIncome;

        private System.Windows.Forms.TextBox _txtSurcharge12Perc;

        private TextBox _txtTaxOthProvCurrAssYr;

        private TextBox _txtTaxPaid115JD;

        private TextBox _txtTaxPayable115JD;

        private TextBox _txtTaxPybleOnRebate;

        private System.Windows.Forms.MaskedTextBox _txtTaxReliefAY;

        private TextBox _txtTaxUs115JBCurrAssYr;

        private System.Windows.Forms.TextBox _txtTaxesPaid;

        private System.Windows.Forms.TextBox _txtTot112A;

        private System.Windows.Forms.TextBox _txtTot112AAft23July;

        private System.Windows.Forms.TextBox _txtTot112ABef23July;

        private System.Windows.Forms.TextBox _txtTot115AD;

        private System.Windows.Forms.TextBox _txtTot115ADAft23July;

        private System.Windows.Forms.TextBox _txtTot115ADBef23July;

        private System.Windows.Forms.TextBox _txtTot562x;

        private System.Windows.Forms.TextBox _txtTotLTCGAF23July;

        private System.Windows.Forms.TextBox _txtTotLTCGBF23July;

        private System.Windows.Forms.TextBox _txtTotalAdditionalTax;

        private System.Windows.Forms.TextBox _txtTotalAmountDeposited;

        private TextBox _txtTotalAmtNotTaxUsDTAALtcg;

        private TextBox _txtTotalAmtNotTaxUsDTAAStcg;

        private System.Windows.Forms.TextBox _txtTotalAmtOfShare;

        private TextBox _txtTotalAmtTaxUsDTAALtcg;

        private TextBox _txtTotalAmtTaxUsDTAAStcg;

        private System.Windows.Forms.TextBox _txtTotalCGTI;

        private TextBox _txtTotalCashDonat80G;

        private TextBox _txtTotalDTA;

        private global::System.Windows.Forms.TextBox _txtTotalDedcuctionAllowable;

        private TextBox _txtTotalDeductClaim;

        private TextBox _txtTotalDeduction54D;

        private TextBox _txtTotalDeduction54EC;

        private TextBox _txtTotalDeduction54G;

        private TextBox _txtTotalDeduction54GA;

        private TextBox _txtTotalDonations;

        private TextBox _txtTotalElgDonation;

        private System.Windows.Forms.TextBox _txtTotalLTCGImmblPrprty;

        private TextBox _txtTotalOthDonat80G;

        private TextBox _txtTotalOtherSourceIncome;

        private TextBox _txtTotalSTCG;

        private System.Windows.Forms.TextBox _txtTotalSec57;

        private System.Windows.Forms.TextBox _txtVDACG;

        private System.Windows.Forms.TextBox _txtVeriPlace;

        private System.Windows.Forms.TextBox _txtWinningFromLotteries;

        private System.Windows.Forms.TextBox _txtanyotherpropinadeqcons562x;

        private System.Windows.Forms.TextBox _txtanyotherpropwithoutcons562x;

        private TextBox _txtdeemedTax;

        private System.Windows.Forms.TextBox _txtimmovpropinadeqcons562x;

        private System.Windows.Forms.TextBox _txtimmovpropwithoutcons562x;

        private System.Windows.Forms.TextBox _txttotHPInt;


        private void sprBPSetOff_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[107, 5].Value));
        }

        /// <summary>
        /// Rebuilds the manufacturing account subtotals in column 5 and hands the final figure to
        /// the trading grid. Row 3 is rows 1 + 2, so 500 and 300 give 800. Row 10 sums rows 7 to 9
        /// and row 18 sums rows 12 to 17.
        /// </summary>
        private void sprManu_Ac_Ind_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprManu_Ac_Ind_Sheet1.Cells[3, 5].Text = Conversions.ToString(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[1, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[2, 5].Value));
            sprManu_Ac_Ind_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[7, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[8, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[9, 5].Value));
            sprManu_Ac_Ind_Sheet1.Cells[18, 5].Text = Conversions.ToString(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[12, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[14, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[15, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[16, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[17, 5].Value));
            // Row 19 uses subtotal rows 3, 10 and 18, which are computed on the lines above, so it
            // must stay after them.
            sprManu_Ac_Ind_Sheet1.Cells[19, 5].Text = Conversions.ToString(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[3, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[4, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[5, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[10, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[18, 5].Value));
            // Row 23 is rows 21 + 22, and it must be computed before row 24 reads it on the next
            // line.
            sprManu_Ac_Ind_Sheet1.Cells[23, 5].Text = Conversions.ToString(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[21, 5].Value) + Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[22, 5].Value));
            // Row 24 is row 19 less the row 23 subtotal.
            sprManu_Ac_Ind_Sheet1.Cells[24, 5].Text = Conversions.ToString(Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[19, 5].Value) - Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[23, 5].Value));
            // The result goes into row 40 of the trading grid, and that handler is called directly
            // so the trading totals are recomputed from it.
            spr_Trading_Ind_Sheet1.Cells[40, 5].Value = Conversion.Val(sprManu_Ac_Ind_Sheet1.Cells[24, 5].Value);
            spr_Trading_Ind_Change(null, null);
        }
		/// <summary>
		/// Recomputes the business-profession schedule in column 5 from top to bottom. Later rows
		/// read subtotals written earlier in this same pass: 19, 26 and 31 feed 32, then 42, 48,
		/// 88, 100, 106 and finally 107, which goes to BPSetOff. Moving a line above one it reads
		/// would use the previous pass's value.
		/// </summary>
		private void sprSchBP_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// Row 19 sums rows 10 to 18 together with row 126, which sits far below them in the
			// sheet.
			sprSchBP_Sheet1.Cells[19, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[10, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[14, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[15, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[16, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[17, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[18, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[126, 5].Value);
			sprSchBP_Sheet1.Cells[26, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[21, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[22, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[23, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[24, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[25, 5].Value);
			sprSchBP_Sheet1.Cells[31, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[29, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value);
			// Row 32 starts from row 1 and subtracts rows 2 to 9, the subtotals 19, 26 and 31, and
			// rows 20, 128 and 131. For example 100000 less 40000 in total deductions gives 60000.
			sprSchBP_Sheet1.Cells[32, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[3, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[4, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[5, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[6, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[7, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[8, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[9, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[19, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[20, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[26, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[31, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[128, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[131, 5].Value);
			// Row 41 sums rows 33 to 40, and row 42 then adds it to row 32.
			sprSchBP_Sheet1.Cells[41, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[33, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[34, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[35, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[36, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[37, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[38, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[39, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[40, 5].Value);
			sprSchBP_Sheet1.Cells[42, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[41, 5].Value);
			sprSchBP_Sheet1.Cells[47, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[45, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[46, 5].Value);
			// Row 48 is rows 42 + 43 less row 47, where row 47 was summed from rows 45 and 46 just
			// above.
			sprSchBP_Sheet1.Cells[48, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[42, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[43, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[47, 5].Value);
			// Row 68 sums rows 56 to 67 and row 76 sums rows 71 to 75, and both must exist before
			// row 78 reads them.
			sprSchBP_Sheet1.Cells[68, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[56, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[57, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[58, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[59, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[60, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[61, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[62, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[63, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[64, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[65, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[66, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value);
			sprSchBP_Sheet1.Cells[76, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[71, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[72, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[74, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[75, 5].Value);
			// Row 78 mixes single rows 49 to 55, 69, 70 and 77 with the subtotals 68 and 76 from
			// the lines above.
			sprSchBP_Sheet1.Cells[78, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[49, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[50, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[51, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[52, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[53, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[54, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[55, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[68, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[76, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[77, 5].Value);
			sprSchBP_Sheet1.Cells[87, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[80, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[82, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[83, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[84, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[85, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Value);
			// Row 88 is row 48 + row 78 - row 87. For example 10000 + 2000 - 500 gives 11500.
			sprSchBP_Sheet1.Cells[88, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[48, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[78, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value);
			// Row 99 sums rows 90 to 98 and row 127, and row 100 then adds it to row 88.
			sprSchBP_Sheet1.Cells[99, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[94, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[95, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[96, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[97, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[98, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[127, 5].Value);
			sprSchBP_Sheet1.Cells[100, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[88, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[99, 5].Value);
			// Row 106 copies row 100, so row 107 below is rows 101 to 105 plus that copy.
			sprSchBP_Sheet1.Cells[106, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[100, 5].Value);
			sprSchBP_Sheet1.Cells[107, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[102, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[103, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[106, 5].Value);
			// Row 108 is the row 26 subtotal less rows 101 to 105, so it depends on row 26 being
			// computed earlier in this pass.
			sprSchBP_Sheet1.Cells[108, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[26, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[101, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[102, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[103, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value);
			// Rows 113 and 118 each add two rows and subtract a third, and row 120 is row 118 less
			// row 119.
			sprSchBP_Sheet1.Cells[113, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[111, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value);
			sprSchBP_Sheet1.Cells[118, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[115, 5].Value) + Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[117, 5].Value);
			sprSchBP_Sheet1.Cells[120, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[118, 5].Value) - Conversion.Val(sprSchBP_Sheet1.Cells[119, 5].Value);
			// AddObject adds the raw cell objects with late binding rather than through Val, so
			// the result depends on the stored types. Numbers add normally, for example 100 + 200
			// + 0 gives "300".
			txt115BBG.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(sprSchBP_Sheet1.Cells[7, 5].Value, sprSchBP_Sheet1.Cells[8, 5].Value), sprSchBP_Sheet1.Cells[9, 5].Value));
			// BPSetOff runs last, after row 107 has been rebuilt, so it always receives the total
			// from this pass.
			BPSetOff(Conversions.ToDouble(sprSchBP_Sheet1.Cells[107, 5].Value));
		}

        /// <summary>
        /// The button cell's own Tag names the detail table. The shared details group box moves
        /// onto this tab.
        /// </summary>
        private void spr_Trading_Ind_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            // A WinForms control has one parent, so adding the group box to this tab's Controls
            // moves it off any other tab that held it.
            TabPage32.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // ITRDetailsTag must be set before ITRDetailsSheet runs. sprITRDetails_Change later
            // reads the same field to decide which column to total.
            ITRDetailsTag = Conversions.ToString(spr_Trading_Ind_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }


        /// <summary>
        /// Edits here run txtITRUAddiTaxLia_TextChanged, a handler no other box shares.
        /// </summary>
        internal virtual TextBox txtITRUAddiTaxLia
        {
            get
            {
                return _txtITRUAddiTaxLia;
            }

            // Synchronized makes the setter lock on the form instance, so two threads cannot swap
            // the control at the same time.
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The handler is removed from the old box before the field changes and added to
                // the new box afterwards. Replacing the control never leaves two boxes wired or
                // the handler attached twice, and assigning null simply unhooks it.
                EventHandler obj = txtITRUAddiTaxLia_TextChanged;
                if ((_txtITRUAddiTaxLia != null))
                {
                    _txtITRUAddiTaxLia.TextChanged -= obj;
                }

                _txtITRUAddiTaxLia = value;
                if ((_txtITRUAddiTaxLia != null))
                {
                    _txtITRUAddiTaxLia.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// This box shares its handler with txtITRU234F and txtITRUAggTaxLiaRefundIssue.
        /// </summary>
        internal virtual TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundNotIssue;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Any Text change here reruns the whole updated-return chain, the same as a change
                // in the other aggregate box or the 234F box.
                EventHandler obj = txtAggTaxLiaRefundNotIssue_TextChanged;
                if ((_txtITRUAggTaxLiaRefundNotIssue != null))
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged -= obj;
                }

                _txtITRUAggTaxLiaRefundNotIssue = value;
                if ((_txtITRUAggTaxLiaRefundNotIssue != null))
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// No handler is attached, so a value written here triggers nothing further.
        /// </summary>
        internal virtual TextBox txtITRUNetAmtPayable
        {
            get
            {
                return _txtITRUNetAmtPayable;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The value is replaced without any event wiring. Net payable is only ever written
                // by code and feeds the tax-due step.
                _txtITRUNetAmtPayable = value;
            }
        }

        /// <summary>
        /// Edits to this box run txtITRUTax140B_TextChanged, a separate handler from the one on
        /// txtITRU140B.
        /// </summary>
        internal virtual TextBox txtITRUTax140B
        {
            get
            {
                return _txtITRUTax140B;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Editing the 140B payment recomputes tax due directly, without running the
                // additional-tax step again.
                EventHandler obj = txtITRUTax140B_TextChanged;
                if ((_txtITRUTax140B != null))
                {
                    _txtITRUTax140B.TextChanged -= obj;
                }

                _txtITRUTax140B = value;
                if ((_txtITRUTax140B != null))
                {
                    _txtITRUTax140B.TextChanged += obj;
                }
            }
        }


        /// <summary>
        /// No handler is attached, so a value written here triggers nothing further.
        /// </summary>
        internal virtual TextBox txtITRUTaxDue
        {
            get
            {
                return _txtITRUTaxDue;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Tax due is written by txtITRUTax140B_TextChanged and copied into the Ack1i
                // bookmark as typed.
                _txtITRUTaxDue = value;
            }
        }

        /// <summary>
        /// A plain property with no event wiring, and the acknowledgement copies its text as typed
        /// into Ack1b.
        /// </summary>
        internal virtual TextBox txtITRUTotIncPartBTI
        {
            get { return _txtITRUTotIncPartBTI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtITRUTotIncPartBTI = value; }
        }

        /// <summary>
        /// No handler is attached, so changing this value runs no dependent code.
        /// </summary>
        internal virtual TextBox txtITRUtotInconLastValidRet
        {
            get
            {
                return _txtITRUtotInconLastValidRet;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUtotInconLastValidRet = value;
            }
        }

        /// <summary>
        /// These backing fields belong to the updated-return properties above. Code should assign
        /// through the properties, so that the TextChanged wiring follows any replacement control.
        /// </summary>
        private TextBox _txtITRUAddiTaxLia;

        private TextBox _txtITRUAggTaxLiaRefundNotIssue;

        private TextBox _txtITRUNetAmtPayable;

        private TextBox _txtITRUTax140B;

        private TextBox _txtITRUTaxDue;

        private TextBox _txtITRUTotIncPartBTI;

        private TextBox _txtITRUtotInconLastValidRet;


        /// <summary>
        /// Recomputes the additional tax from the aggregate liability lines minus the 234F figure,
        /// then cascades into net payable and tax due. Other handlers call it with null arguments,
        /// so it must not touch sender or e.
        /// </summary>
        private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
        {
            // Setting the additional tax to "0" raises its own TextChanged, which briefly rebuilds
            // net payable. The next line then zeroes net payable, and the explicit calls at the
            // end rebuild both from the new figures.
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            double lvalue;
            // Only one of the two aggregate fields is normally nonzero, because the payable
            // handler zeroes the other, so adding them picks whichever applies. Example: 40000 + 0
            // - 5000 gives 35000.
            lvalue = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            // A base of zero or less gets no additional tax. For example 5000 - 5000 gives 0.
            if (lvalue > 0d)
            {
                // The rate depends only on the combo's position, not its text: index 0 gives 25%,
                // 1 gives 50%, 2 gives 60%, 3 gives 70%. Any other index, including -1 for no
                // selection, gives zero. Reordering the combo items changes the rates.
                if (cboITRUTaxReturn.SelectedIndex == 0)
                {
                    // Math.Round uses banker's rounding here, so 0.5 goes to the even neighbour.
                    // For example, 35000 * 0.25 = 8750.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(lvalue * 0.25d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 1)
                {
                    // At 50%, a base of 35000 gives 17500. An exact half such as 12345 * 0.5 =
                    // 6172.5 rounds to the even 6172.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(lvalue * 0.5d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                {
                    // At 60%, a base of 35000 gives 21000.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(lvalue * 0.6d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 3)
                {
                    // At 70%, a base of 35000 gives 24500.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(lvalue * 0.7d));
                }
                else
                {
                    // This branch covers any index outside 0 to 3, including -1 when nothing is
                    // selected.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(0);
                }
            }
            else
            {
                // This branch covers a base of zero or less, for example when the 234F figure is
                // larger than the liability.
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }

            // The order matters. Net payable must be rebuilt from the new additional tax before
            // tax due reads it, and both calls are explicit in case setting the same text raises
            // no TextChanged.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            // Net payable is both aggregate boxes plus the additional tax. For example 40000 + 0 +
            // 8750 gives 48750. The 234F figure lowers only the base for the percentage, not this
            // sum.
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            // Tax due is net payable less the 140B payments, floored at zero. An overpayment is
            // never shown as a negative due.
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
            // For example, a net payable of 48750 and 50000 paid gives -1250, which is replaced by
            // 0.
            if (Conversion.Val(txtITRUTaxDue.Text) < 0d)
            {
                txtITRUTaxDue.Text = Conversions.ToString(0);
            }
        }


        internal virtual System.Windows.Forms.ComboBox cboITRUTaxReturn
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _cboITRUTaxReturn;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Changing the selected percentage option runs
                // cboITRUTaxReturn_SelectedIndexChanged, which recomputes the whole chain. The
                // same unhook-then-rehook order as the text boxes keeps exactly one subscription.
                System.EventHandler withEventsField__cboITRUTaxReturn_SelectedIndexChanged = cboITRUTaxReturn_SelectedIndexChanged;
                if (_cboITRUTaxReturn != null)
                {
                    _cboITRUTaxReturn.SelectedIndexChanged -= withEventsField__cboITRUTaxReturn_SelectedIndexChanged;
                }

                _cboITRUTaxReturn = value;
                if (_cboITRUTaxReturn != null)
                {
                    _cboITRUTaxReturn.SelectedIndexChanged += withEventsField__cboITRUTaxReturn_SelectedIndexChanged;
                }
            }
        }

        /// <summary>
        /// This box is wired to txtAggTaxLiaRefundNotIssue_TextChanged, the handler shared with
        /// both aggregate liability boxes. Editing it runs that handler.
        /// </summary>
        internal virtual TextBox txtITRU234F
        {
            get
            {
                return _txtITRU234F;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Three boxes feed this one handler: this one, txtITRUAggTaxLiaRefundNotIssue and
                // txtITRUAggTaxLiaRefundIssue.
                EventHandler obj = txtAggTaxLiaRefundNotIssue_TextChanged;
                if ((_txtITRU234F != null))
                {
                    _txtITRU234F.TextChanged -= obj;
                }

                _txtITRU234F = value;
                if ((_txtITRU234F != null))
                {
                    _txtITRU234F.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// This box shares its handler with txtITRU234F and txtITRUAggTaxLiaRefundNotIssue. It is
        /// keyed to the "not issue" handler name even though this box is the "issue" one.
        /// </summary>
        internal virtual TextBox txtITRUAggTaxLiaRefundIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundIssue;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The handler is the shared one, so a Text change here recomputes using the
                // current values of all three input boxes.
                EventHandler obj = txtAggTaxLiaRefundNotIssue_TextChanged;
                if ((_txtITRUAggTaxLiaRefundIssue != null))
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged -= obj;
                }

                _txtITRUAggTaxLiaRefundIssue = value;
                if ((_txtITRUAggTaxLiaRefundIssue != null))
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// These are the backing fields for the combo, the 234F box and the "issue" aggregate box,
        /// and they are reached through the wired properties above.
        /// </summary>
        private System.Windows.Forms.ComboBox _cboITRUTaxReturn;

        private TextBox _txtITRU234F;

        private TextBox _txtITRUAggTaxLiaRefundIssue;


        /// <summary>
        /// Passes nulls because the shared handler never reads sender or e, so a new selection
        /// simply reruns the whole calculation.
        /// </summary>
        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }


		/// <summary>
		/// Appends one property column that copies the width, header font, and each cell's font,
		/// cell type and formula from the column before it. Only rows up to NonEmptyRowCount - 1
		/// are copied.
		/// </summary>
		private void HPAdvanceNext()
		{
			// Both locals point to the same sheet. After the count grows by one, ColumnCount - 1
			// is the new column and ColumnCount - 2 is the column it copies from.
			SheetView sprHouseProperty_Sheet = this.sprHouseProperty_Sheet1;
			SheetView sheetView = sprHouseProperty_Sheet;
			sprHouseProperty_Sheet.ColumnCount = checked(sheetView.ColumnCount + 1);
			// The width is copied from the previous column, so every added column matches the last
			// one.
			this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Width = this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)).Width;
			// The header is the new column count minus 1, so with 3 columns the new one is
			// labelled "2". Column 0 carries no number.
			this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Label = Conversions.ToString((double)this.sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(Conversions.ToString(1)));
			// The header font is copied in the same way, so the label set above uses the same
			// typeface as its neighbour.
			this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)).Font = this.sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)).Font;
			// Rows past the last non-empty row keep the grid's defaults in the new column. On an
			// empty sheet the bound is -1 and no cell is copied.
			int num = checked(this.sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				// Within each row, the font and cell type are set before the formula, and all
				// three come from the same row of the previous column.
				this.sprHouseProperty_Sheet1.Cells[i, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].Font = this.sprHouseProperty_Sheet1.Cells[i, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].Font;
				this.sprHouseProperty_Sheet1.Cells[i, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].CellType = this.sprHouseProperty_Sheet1.Cells[i, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].CellType;
				this.sprHouseProperty_Sheet1.Cells[i, checked(this.sprHouseProperty_Sheet1.ColumnCount - 1)].Formula = this.sprHouseProperty_Sheet1.Cells[i, checked(this.sprHouseProperty_Sheet1.ColumnCount - 2)].Formula;
			}
		}

        /// <summary>
        /// Triples the grid's height while it has focus, for example 120 to 360 pixels.
        /// BringToFront keeps the taller grid from being hidden behind the controls below it.
        /// </summary>
        private void MaximiseSpread(Control sprActiveCintrol)
        {
            // Conversion.Val turns the int height into a double, so the multiply happens in
            // floating point before rounding back to int.
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 3.0d);
            sprActiveCintrol.BringToFront();
        }

        /// <summary>
        /// Halves the height, rounded to even, so an odd height that has not first been doubled is
        /// not restored exactly.
        /// </summary>
        private void MinimisedSprad(Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = checked((int)Math.Round(Conversion.Val((object)sprActiveCintrol.Height) / 2.0));
        }

        /// <summary>
        /// Clicking the DSC picture does nothing in this handler.
        /// </summary>
        private void PicDSC_Click(object sender, EventArgs e)
        {
        }
        /// <summary>
        /// Runs WordPopulation and then resets the cursor. This handler does not set the wait
        /// cursor itself, and the catch block logs and reports any failure.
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
                // LogError takes the location by ref, so the label is held in a local variable.
                string location = "frmITR3 - PicPreview_Click";
                ClsError.LogError(ref location);
                ClsError.ReportErrors();
                global::Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
            }
        }
		/// <summary>
		/// Uses the same empty-PAN guard as the acknowledgement. It has no try/catch, so an
		/// exception from WordITRV_Preview leaves this method before the cursor reset and is not
		/// logged here through ClsError.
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
        /// The My.Forms default instance is reused across clicks, so a second click brings the same
        /// business-code form forward instead of opening another one.
        /// </summary>
        private void btnBussMaster_Click(object sender, System.EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmBusinessMasterCode.Show();
            ElveTra.My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
        }

		/// <summary>
		/// Saves the balance sheet, profit and loss and their detail rows for the current assessee
		/// number, after a Yes/No prompt. No message is shown once the saves finish.
		/// </summary>
		private void btnSavePL_Click(object sender, global::System.EventArgs e)
		{
			// Answering anything but Yes returns before any save or delete runs.
			if (global::System.Windows.Forms.MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", global::System.Windows.Forms.MessageBoxButtons.YesNo) != global::System.Windows.Forms.DialogResult.Yes)
			{
				return;
			}
			clsSaveData clsSaveData = new clsSaveData();
			// The balance sheet is saved first, then the profit and loss, then the detail rows;
			// all three use the same assessee number, turned into text for the first two calls.
			clsSaveData.SaveBSFirm25(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TPITRMod1.intAssesseeNo));
			clsSaveData.SavePLFirm25(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(TPITRMod1.intAssesseeNo));
			this.SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
		}

        /// <summary>
        /// An imported ITR saves without the confirmation prompt and without the success message.
        /// Otherwise both happen, and a No answer saves nothing.
        /// </summary>
        private void btnSaveToComputation_Click(object sender, System.EventArgs e)
        {
            if (TPITRMod1.blnImportITR)
            {
                var objSave = new clsSaveData();
                // Both branches pass "5" to SaveToDataBase and then read lnAssNo from the same
                // object.
                objSave.SaveToDataBase("5");
                // lnAssNo is read only after SaveToDataBase returns, so the details go under
                // whatever number that call leaves there. The value is turned into text and back
                // into a long before the call.
                SavePL_BS_DetailsinFin(Conversions.ToLong(objSave.lnAssNo.ToString()));
                objSave = null;
            }
            else if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                var objSave = new clsSaveData();
                objSave.SaveToDataBase("5");
                SavePL_BS_DetailsinFin(Conversions.ToLong(objSave.lnAssNo.ToString()));
                objSave = null;
                Interaction.MsgBox("Data Saved Successfully..");
            }
        }

        private void chkAutoCalculatrDEM_CheckedChanged(object sender, System.EventArgs e)
        {
            // The setting is stored as the text "True" or "False" under the key AutoCalculatrDEP,
            // and every toggle rewrites it.
            if (chkAutoCalculatrDEM.Checked)
            {
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "True");
            }
            else
            {
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "False");
            }
        }

		/// <summary>
		/// Moving on past the last cell adds one row, so the grid keeps growing as the user enters
		/// data.
		/// </summary>
		private void sprAuditReport_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			// AdvanceNext is true only when moving forward, so moving backward from the first cell
			// adds nothing.
			if (e.AdvanceNext)
			{
				checked
				{
					// The increment is checked, so it would throw an OverflowException rather than
					// wrap at int.MaxValue.
					this.sprAuditReport_Sheet1.RowCount++;
				}
			}
		}

		private void sprBankForeign_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			// Records this grid as TPITRMod1.activeSpread, so code that reads that module field
			// works on the grid the user last pressed.
			TPITRMod1.activeSpread = this.sprBankForeign;
		}

        private void sprCGDeduction54D_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // This adds a row at the end of the 54D grid each time the user moves forward past
                // the last cell.
                sprCGDeduction54D_Sheet1.RowCount += 1;

            }
        }

		private void sprCGDeduction54D_Change(object sender, ChangeEventArgs e)
		{
			// The box is cleared first because each pass adds onto its current text, and a stale
			// total would otherwise be counted again.
			txtTotalDeduction54D.Text = "";
			// NonEmptyRowCount minus one is the last row summed; on an empty grid this is -1 and
			// the loop body never runs, leaving the total blank rather than "0".
			int num = checked(sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1);
			// The while loop with its copied bounds behaves like a for loop from row 0 to the last
			// non-empty row inclusive.
			int num2 = 0;
			while (true)
			{
				int num3 = num2;
				int num4 = num;
				if (num3 > num4)
				{
							break;
				}
				// Conversion.Val reads a blank or non-numeric cell as 0, so such rows add nothing.
				// Column 4 holds the deduction amount; for example rows of 1000 and 250 give a
				// running total of 1250.
				txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(sprCGDeduction54D_Sheet1.Cells[num2, 4].Value));
				checked { num2++; }
			}
		}

        private void sprCGDeduction54EC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54EC_Sheet1.RowCount += 1;

            }
        }

        /// <summary>
        /// Unlike the 54D, 54G and 54GA grids, this total sums column 3. For example 5000 and 2500
        /// give 7500, and an empty grid leaves the box blank.
        /// </summary>
        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            int row = 0;
            var loopTo = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
            for (row = 0; row <= loopTo; row++)
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[row, 3].Value));
        }

        private void sprCGDeduction54GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // loopVar1 is only a second name for the same sheet, so the increment changes
                // sprCGDeduction54GA_Sheet1 itself.
                FarPoint.Win.Spread.SheetView loopVar1 = sprCGDeduction54GA_Sheet1;
                loopVar1.RowCount += 1;
            }
        }

		private void sprCGDeduction54GA_Change(object sender, ChangeEventArgs e)
		{
			// Same running-total scheme as the 54D grid, applied to the 54GA sheet.
			txtTotalDeduction54GA.Text = "";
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

        private void sprCGDeduction54G_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // This is the same grow-on-advance rule as the other deduction grids, applied to
                // the 54G sheet.
                sprCGDeduction54G_Sheet1.RowCount += 1;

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
	/// Totals one column of the shared details grid into txtITRDetails. The column follows the tag
	/// that the last button click stored, so "PL_OthBadD" sums column 9 and an unknown tag sums
	/// column 1.
	/// </summary>
	private void sprITRDetails_Change(object sender, ChangeEventArgs e)
	{
		// Column 1 is the default for any tag not listed below.
		short column = 1;
		// ITRDetailsTag is set by the button handlers, such as spr_Trading_Ind_ButtonClicked,
		// before this grid is shown. The comparisons are case-sensitive.
		string tag = ITRDetailsTag;
		if (Operators.CompareString(tag, "LTCG_Improve", TextCompare: false) == 0)
		{
			column = 3;
		}
		else if (Operators.CompareString(tag, "LTCG_DeemedInc", TextCompare: false) == 0)
		{
			column = 4;
		}
		else if (Operators.CompareString(tag, "LTCG_LandDed", TextCompare: false) == 0)
		{
			column = 2;
		}
		else if (Operators.CompareString(tag, "STCG_DeemedCG", TextCompare: false) == 0)
		{
			column = 4;
		}
		else if (Operators.CompareString(tag, "STCG_LandDed", TextCompare: false) == 0)
		{
			column = 2;
		}
		else if (Operators.CompareString(tag, "PL_OthBadD", TextCompare: false) == 0)
		{
			column = 9;
		}
		else if (Operators.CompareString(tag, "PL_44AE", TextCompare: false) == 0)
		{
			column = 4;
		}
		else if (Operators.CompareString(tag, "STCG_Land", TextCompare: false) == 0 || Operators.CompareString(tag, "LTCG_Land", TextCompare: false) == 0)
		{
			column = 5;
		}
		// The total starts at "0", unlike the deduction totals, so an empty details grid shows 0
		// rather than a blank box.
		txtITRDetails.Text = Conversions.ToString(0);
		// NonEmptyRowCount counts rows up to the last non-empty one, so blank rows in between are
		// still summed; an empty sheet gives -1 and the loop never runs.
		short lastRow = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
		short row = 0;
		while (row <= lastRow)
		{
			// The running total lives in the text box and is re-read with Val each pass;
			// non-numeric or empty cells add 0.
			double total = Conversion.Val(txtITRDetails.Text);
			object cellValue = sprITRDetails_Sheet1.Cells[row, column].Value;
			txtITRDetails.Text = Conversions.ToString(total + Conversion.Val(RuntimeHelpers.GetObjectValue(cellValue)));
			checked
			{
				row = (short)unchecked(row + 1);
			}
		}
	}

        /// <summary>
        /// Grows the other-sources grid by one row when the user moves forward past its last cell.
        /// </summary>
        private void sprOSOther_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSOther_Sheet1.RowCount += 1;
            }
        }
		
		private void sprOSOther_Enter(object sender, EventArgs e)
		{
			// Resizing goes through TPITRMod1's helpers, not the form's own MaximiseSpread and
			// MinimisedSprad methods, so their growth and shrink factors apply.
			TPITRMod1.MaximiseSpread(sprOSOther);
		}
		
		private void sprOSOther_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprOSOther);
		}

		private void sprOSOther_MouseDown(object sender, global::System.Windows.Forms.MouseEventArgs e)
		{
			// Records this grid as the module's active spread, in the same way as the foreign bank
			// grid.
			TPITRMod1.activeSpread = this.sprOSOther;
		}

        private void sprPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // AddRows inserts one row just after the last non-empty row, so any blank rows
                // that were below it move down rather than a row being added at the very end.
                sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        /// <summary>
        /// For each row up to the last non-empty one, column 7 is column 5 less column 6. Column 7
        /// is summed into income and column 8 into TDS. For example a row of 10000 and 2000 sets
        /// column 7 to 8000 and adds 8000 to income.
        /// </summary>
        private void sprPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // All three totals restart from 0 on each change, because each pass adds onto the
            // current text.
            txtSchPTIIncome.Text = Conversions.ToString(0);
            txtSchPTITDS.Text = Conversions.ToString(0);
            txtExemptPass.Text = Conversions.ToString(0);
            short row = 0;
            var loopTo = (short)(sprPTI_Sheet1.NonEmptyRowCount - 1);
            for (row = 0; row <= loopTo; row = (short)(row + 1))
            {
                sprPTI_Sheet1.Cells[row, 7].Value = Conversion.Val(sprPTI_Sheet1.Cells[row, 5].Value) - Conversion.Val(sprPTI_Sheet1.Cells[row, 6].Value);
                txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(sprPTI_Sheet1.Cells[row, 7].Value));
                txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(sprPTI_Sheet1.Cells[row, 8].Value));
                // The non-short-circuit | runs all three comparisons. Only rows whose column 3
                // text exactly matches one of these codes, case included, add their column 7 value
                // into the exempt total.
                if (Operators.CompareString(sprPTI_Sheet1.Cells[row, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[row, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[row, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
                {
                    txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(sprPTI_Sheet1.Cells[row, 7].Value));
                }
            }
        }

        private void sprPTI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            // Records the pass-through income grid as the module's active spread.
            TPITRMod1.activeSpread = sprPTI;
        }
        /// <summary>
        /// For each row, column 3 is column 1 less column 2. Columns 1 and 2 are totalled
        /// separately and copied into rows 2 and 3 of the OI grid. For example rows of (500, 200)
        /// and (100, 0) give a total of 600 and a negative total of 200.
        /// </summary>
        private void sprSchICDS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchICDSTotalNegative.Text = Conversions.ToString(0);
            txtSchICDSTotal.Text = Conversions.ToString(0);
            short row = 0;
            var loopTo = (short)(sprSchICDS_Sheet1.NonEmptyRowCount - 1);
            for (row = 0; row <= loopTo; row = (short)(row + 1))
            {
                sprSchICDS_Sheet1.Cells[row, 3].Value = Conversion.Val(sprSchICDS_Sheet1.Cells[row, 1].Value) - Conversion.Val(sprSchICDS_Sheet1.Cells[row, 2].Value);
                txtSchICDSTotal.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text) + Conversion.Val(sprSchICDS_Sheet1.Cells[row, 1].Value));
                txtSchICDSTotalNegative.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text) + Conversion.Val(sprSchICDS_Sheet1.Cells[row, 2].Value));
            }

            // Val then ToString normalises the box text, so "0600" is written into the OI grid as
            // "600".
            sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text));
            sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text));
        }

        /// <summary>
        /// Recomputes only column 15 of the edited row, and other rows keep their values. Column 0
        /// must read exactly "O - Other PAN" to take the first formula.
        /// </summary>
        private void sprTDS16A_EditChange(System.Object sender, EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                // This mirrors the 26QB grid, shifted one column left. For "O - Other PAN" rows,
                // column 15 is column 8 minus column 9. Other rows use columns 5 + 6 - 9.
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
        }
        
        private void sprTDS16A_Enter(System.Object sender, System.EventArgs e)
        {
            // The grid grows on focus and shrinks again on Leave through the module's helpers.
            TPITRMod1.MaximiseSpread(sprTDS16A);
        }
        
        private void sprTDS16A_Leave(System.Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS16A);
        }

        /// <summary>
        /// Recomputes only column 16 of the edited row. Column 0's text chooses between the two
        /// formulas by an exact, case-sensitive match.
        /// </summary>
        private void sprTDS26QB_EditChange(System.Object sender, EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                // For "O - Other PAN" rows, the balance in column 16 is column 9 minus the credit
                // in column 10. Other rows add columns 6 and 7 before subtracting column 10, so
                // 100 + 20 - 50 gives 70. No floor at zero is applied here.
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 9].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
            }
        }
        
        private void sprTDS26QB_Enter(System.Object sender, System.EventArgs e)
        {
            // Entering and leaving resize the 26QB grid through the same module helpers as the 16A
            // grid.
            TPITRMod1.MaximiseSpread(sprTDS26QB);
        }
        
        private void sprTDS26QB_Leave(System.Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS26QB);
        }

        /// <summary>
        /// The section 56(2)(x) total is the five boxes added through Val, so blanks count as 0.
        /// For example 1000 + 0 + 2000 + 0 + 0 gives 3000, and it is recomputed only when this
        /// handler runs.
        /// </summary>
        private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
        {
            txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
        }

        private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
        {
            // Interest income is the sum of the five interest boxes. It changes only when this
            // handler runs, so the other boxes must be wired to it to keep the total current.
            txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text));
        }

        /// <summary>
        /// Sums the 54D, 54G, 54GA and 54EC totals into the claimed deduction. Blank totals, which
        /// the change handlers leave on empty grids, count as 0, so 1250 + 0 + 500 + 300 gives
        /// 2050.
        /// </summary>
        private void txtTotalDeduction54B_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalDeductClaim.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(txtTotalDeduction54EC.Text));
        }
    }
}
