/*
 * Holds part of the frmITR6_26 form. Most of it is control properties whose setters move event
 * handlers from the control being replaced to the new one, together with the handlers those
 * subscriptions reach. The handlers mostly rebuild totals from text boxes and Spread grids and
 * write them into other controls. Many of the controls written to are wired themselves, so one
 * edit can start a chain: a change in txtITRU234F recomputes additional tax, then net payable,
 * then tax due. Shared state is the form's controls plus TPITRMod1 fields such as activeSpread,
 * strAY, intAssesseeNo and blnImportITR, and the properties must hold their controls before any
 * handler reads them.
 */
using Interaction = Microsoft.VisualBasic.Interaction;
using BriteRex.API21;
using BriteRex;
using ElveTra.My;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using FarPoint.Win.Spread;
using FarPoint.Win;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.Devices;
using Microsoft.VisualBasic.FileIO;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Edge;
using OpenQA.Selenium.Firefox;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;
using OpenQA.Selenium;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf.Parsing;
using Syncfusion.Pdf.Security;
using Syncfusion.Pdf;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.SqlClient;
using System.Data;
using System.Diagnostics;
using System.Drawing.Printing;
using System.Drawing;
using System.IO;
using System.Net.Mail;
using System.Net.Mime;
using System.Net.Sockets;
using System.Net;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using System;
using Word = Microsoft.Office.Interop.Word;

// Members that the files of frmITR6_26 use and that none of them declares: each is the member of the
// same name in the nearest form of the same return (another year or the updated return), or the
// backing field that the form's own property reads.
namespace ElveTra
{
    public partial class frmITR6_26
    {
		/// <summary>
		/// Label properties like this one only store and return a control. With no handler to move,
		/// the setter is a single assignment, and the Synchronized attribute locks the form
		/// instance while it runs.
		/// </summary>
		internal virtual Label Label180 {
			get { return _Label180; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label180 = value; }
		}

	/// <summary>
	/// Reads and writes _Label212, the private field declared further down in this class. Like the
	/// other label properties, it wires no events.
	/// </summary>
	internal virtual Label Label212
	{
		get
		{
			return _Label212;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label212 = value;
		}
	}

        /// <summary>
        /// Label39 through Label85 have one shape: the getter returns the backing field and the
        /// synchronized setter replaces it. Swapping one of these labels never adds or drops an
        /// event subscription.
        /// </summary>
        internal virtual Label Label39
        {
            get
            {
                return this._Label39;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label39 = value;
            }
        }

        internal virtual Label Label40
        {
            get
            {
                return this._Label40;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label40 = value;
            }
        }

        internal virtual Label Label41
        {
            get
            {
                return this._Label41;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label41 = value;
            }
        }

        internal virtual Label Label42
        {
            get
            {
                return this._Label42;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label42 = value;
            }
        }

        internal virtual Label Label43
        {
            get
            {
                return this._Label43;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label43 = value;
            }
        }

        internal virtual Label Label44
        {
            get
            {
                return this._Label44;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label44 = value;
            }
        }

        internal virtual Label Label49
        {
            get
            {
                return this._Label49;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label49 = value;
            }
        }

        internal virtual Label Label80
        {
            get
            {
                return this._Label80;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label80 = value;
            }
        }

        internal virtual Label Label81
        {
            get
            {
                return this._Label81;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label81 = value;
            }
        }

        internal virtual Label Label82
        {
            get
            {
                return this._Label82;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label82 = value;
            }
        }

        internal virtual Label Label83
        {
            get
            {
                return _Label83;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _Label83 = value;
            }
        }

        internal virtual Label Label84
        {
            get
            {
                return _Label84;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _Label84 = value;
            }
        }

        internal virtual Label Label85
        {
            get
            {
                return _Label85;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                 _Label85 = value;
            }
        }
		/// <summary>
		/// A picture box used as a clickable button. Its setter keeps Click and MouseEnter attached
		/// to whichever control the field holds at the time.
		/// </summary>
		internal virtual PictureBox PicFillFrmComputation {
			get { return _PicFillFrmComputation; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				// Both delegates are built before the field changes. Delegates to the same
				// instance method on the same form compare equal, so these fresh ones can remove
				// the pair that an earlier call of this setter added.
				EventHandler ClickHandler = PicFillFrmComputation_Click;
				EventHandler MouseEnterHandler = PicFillFrmComputation_MouseEnter;
				// tmp first holds the outgoing control and is reloaded with the incoming one after
				// the assignment, so one local serves both the detach block and the attach block.
				var tmp = _PicFillFrmComputation;
				if ((tmp != null)) {
					tmp.Click -= ClickHandler;
					tmp.MouseEnter -= MouseEnterHandler;
				}
				// A null value clears the field, and the attach block below is then skipped, so no
				// handlers stay on any control.
				_PicFillFrmComputation = value;
				tmp = _PicFillFrmComputation;
				if ((tmp != null)) {
					tmp.Click += ClickHandler;
					tmp.MouseEnter += MouseEnterHandler;
				}
			}
		}
        /// <summary>
        /// A plain field rather than a wrapping property. Assigning it attaches no handler, so a
        /// click on this picture box runs only handlers that other code subscribes to it directly.
        /// </summary>
        private System.Windows.Forms.PictureBox PicImportJson;
        /// <summary>
        /// Fills the acknowledgement template with values from the form and saves it under the PAN
        /// plus the first four characters of TPITRMod1.strAY. Depending on chkPDF, it then converts
        /// the saved file to PDF or opens the .docx.
        /// </summary>
        private void PicNonEReturnAckno_Click(object sender, System.EventArgs e)
        {

            // Resets the Visual Basic Err state before any work starts, so an error left over from
            // earlier code is not reported as this handler's own.
            Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();

            try
            {
                // A binary, case-sensitive comparison with the empty string (the third argument is
                // false). The text is not trimmed, so a PAN made only of spaces passes this check.
                if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(txtPAN.Text, "", false) == 0)
                {
                    Microsoft.VisualBasic.Interaction.MsgBox("Enter PAN of the Assessee after that click here.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly, null);
                    return;
                }

                // The wait cursor is set only after the PAN check, so the early return above
                // leaves the cursor as it was. The success path and the catch block both restore
                // Default.
                Cursor = Cursors.WaitCursor;

                // The template path carries no extension; the file format comes from
                // FormatType.Docx, not from the name. The Syncfusion types are written with their
                // full names because several imported namespaces declare Word-related types.
                var wordDocument = new Syncfusion.DocIO.DLS.WordDocument(System.Windows.Forms.Application.StartupPath + @"\Report\Acknowledgement20U", Syncfusion.DocIO.FormatType.Docx);
                // One navigator walks the whole document. Each MoveToBookmark positions it and the
                // InsertText that follows writes at that spot, so every pair must stay together
                // and in that order.
                var bookmarksNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(wordDocument);

                // A single bold, 11-point Times New Roman format, used only where an InsertText
                // call is followed by ApplyCharacterFormat. The other insertions get no explicit
                // format.
                var characterFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument);

                characterFormat.Bold = true;
                characterFormat.FontSize = 11f;
                characterFormat.FontName = "Times New Roman";

                // The AY and FY bookmarks both receive the trimmed TPITRMod1.strAY. Only the FY
                // copy gets the bold format.
                bookmarksNavigator.MoveToBookmark("AY");
                bookmarksNavigator.InsertText(TPITRMod1.strAY.Trim());

                bookmarksNavigator.MoveToBookmark("FY");
                bookmarksNavigator.InsertText(TPITRMod1.strAY.Trim()).ApplyCharacterFormat(characterFormat);

                // The assessee name goes into two bookmarks: trimmed for ReceivedWithanks and
                // untrimmed for LastName.
                bookmarksNavigator.MoveToBookmark("ReceivedWithanks");
                bookmarksNavigator.InsertText(txtAssesseeName.Text.Trim());

                bookmarksNavigator.MoveToBookmark("LastName");
                bookmarksNavigator.InsertText(txtAssesseeName.Text);

                // The form number is the fixed text ITR-6U. Status, filing section and receipt
                // number are copied from the form's combos and receipt box exactly as displayed.
                bookmarksNavigator.MoveToBookmark("FormNumber");
                bookmarksNavigator.InsertText("ITR-6U");

                bookmarksNavigator.MoveToBookmark("Status");
                bookmarksNavigator.InsertText(cboCompanyType.Text);

                bookmarksNavigator.MoveToBookmark("filed_us");
                bookmarksNavigator.InsertText(cboReturnCode.Text);

                bookmarksNavigator.MoveToBookmark("eAckNo");
                bookmarksNavigator.InsertText(txtReceiptNo.Text);

                // The PAN is written one character per bookmark, PAN1 to PAN10. VB Mid returns an
                // empty string when the start lies past the end of the text, so a shorter PAN
                // leaves the remaining boxes blank. Characters after the tenth are not written.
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

                // The four address lines map in order to FlatDoorBuilding, NameOfPremises,
                // RoadStreet and AreaLocality. City, state and country follow, each from its own
                // control.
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

                // The PIN is split the same way into six one-character bookmarks. A five-character
                // PIN fills PIN1 to PIN5 and leaves PIN6 empty.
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

                // Stays empty when the host has no IPv4 address, and the IPAddress bookmark then
                // receives empty text.
                string strIPAddress = string.Empty;
                // Resolves the local machine's own host name. If the lookup throws, control passes
                // to the catch block before anything is saved.
                System.Net.IPAddress[] ipv4Addresses = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
                // Each IPv4 (InterNetwork) entry overwrites the previous one, so the last IPv4
                // address in the list is kept. IPv6 entries are skipped.
                foreach (System.Net.IPAddress ipA in ipv4Addresses)
                {
                    if (ipA.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                        strIPAddress = ipA.ToString();
                }

                // From here on most values are inserted in the bold format: form date, IP address,
                // verification PAN and the verifying person's full name.
                bookmarksNavigator.MoveToBookmark("AckDate");
                bookmarksNavigator.InsertText(mskFormDate.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("IPAddress");
                bookmarksNavigator.InsertText(strIPAddress).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("AckPan");
                bookmarksNavigator.InsertText(txtVerificationPAN.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("VerifiedPerson");
                bookmarksNavigator.InsertText(txtFullName.Text).ApplyCharacterFormat(characterFormat);

                // Ack1a is the sum of three cells in row 14 of sprBfCfLosses_Sheet1, columns 3, 6
                // and 7. Val reads each cell as a number, so 1000, 250 and 0 print as 1250. This
                // figure is inserted without the bold format.
                bookmarksNavigator.MoveToBookmark("Ack1a");
                bookmarksNavigator.InsertText((Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 3].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 7].Value)).ToString());

                // Ack1b and Ack1b1 copy their text boxes with no numeric conversion, so any text
                // in those boxes appears in the document exactly as typed.
                bookmarksNavigator.MoveToBookmark("Ack1b");
                bookmarksNavigator.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1b1");
                bookmarksNavigator.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(characterFormat);

                // Ack1e, Ack1g and Ack1h pass through Val and back to text. A blank box prints as
                // 0, and 1,500 prints as 1 because Val stops reading at the comma.
                bookmarksNavigator.MoveToBookmark("Ack1e");
                bookmarksNavigator.InsertText(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text).ToString()).ApplyCharacterFormat(characterFormat);

                // Ack1f and Ack1i copy the text boxes directly, unlike the Val-converted fields
                // around them.
                bookmarksNavigator.MoveToBookmark("Ack1f");
                bookmarksNavigator.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1g");
                bookmarksNavigator.InsertText(Conversion.Val(txtITRUNetAmtPayable.Text).ToString()).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1h");
                bookmarksNavigator.InsertText(Conversion.Val(txtITRUTax140B.Text).ToString()).ApplyCharacterFormat(characterFormat);

                bookmarksNavigator.MoveToBookmark("Ack1i");
                bookmarksNavigator.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(characterFormat);
                // Saved in StartupPath\ITRWord\ as PAN + first four characters of strAY +
                // _ITR6U_Ack.docx. The same name is built twice more below, once without the
                // extension, so the three expressions must stay in step.
                wordDocument.Save(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR6U_Ack.docx");
                // ConvertPDF receives the path without .docx. When chkPDF is not ticked,
                // Process.Start opens the saved .docx with the program associated with that file
                // type.
                if (chkPDF.Checked)
                {
                    TPITRMod1.ConvertPDF(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR6U_Ack");
                }
                else
                {
                    System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4) + "_ITR6U_Ack.docx");
                }

                // Reached only when every step above succeeds; the catch block restores the cursor
                // on its own.
                Cursor = Cursors.Default;
            }

            catch (Exception exc)
            {

                // SetProjectError stores the exception in the VB Err object. ClsError.LogError
                // then takes the location text by ref, ReportErrors follows, and the Err state is
                // cleared so it does not carry into later code.
                Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(exc);
                Cursor = Cursors.Default;
                string initstrerrlog = "frmITR5 - PicNonEReturnAckno_Click";
                ClsError.LogError(ref initstrerrlog);
                ClsError.ReportErrors();
                Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();

            }

        }
        /// <summary>
        /// A plain field, so no setter attaches PicPreview_Click to it through this declaration.
        /// </summary>
        private System.Windows.Forms.PictureBox PicPreview;
		/// <summary>
		/// Same Click and MouseEnter wiring as PicFillFrmComputation. Click runs PicPrint_Click,
		/// which checks the PAN before starting the ITR-V preview.
		/// </summary>
		internal virtual PictureBox PicPrint {
			get { return _PicPrint; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler ClickHandler = PicPrint_Click;
				EventHandler MouseEnterHandler = PicPrint_MouseEnter;
				var tmp = _PicPrint;
				if ((tmp != null)) {
					tmp.Click -= ClickHandler;
					tmp.MouseEnter -= MouseEnterHandler;
				}
				_PicPrint = value;
				tmp = _PicPrint;
				if ((tmp != null)) {
					tmp.Click += ClickHandler;
					tmp.MouseEnter += MouseEnterHandler;
				}
			}
		}
        /// <summary>
        /// PicSave and PicUploadReturn are plain fields; assigning either one wires nothing.
        /// </summary>
        private System.Windows.Forms.PictureBox PicSave;
        private System.Windows.Forms.PictureBox PicUploadReturn;
		/// <summary>
		/// Same two-event wiring as PicPrint, bound to the PicValidateData handlers.
		/// </summary>
		internal virtual PictureBox PicValidateData {
			get { return _PicValidateData; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler ClickHandler = PicValidateData_Click;
				EventHandler MouseEnterHandler = PicValidateData_MouseEnter;
				var tmp = _PicValidateData;
				if ((tmp != null)) {
					tmp.Click -= ClickHandler;
					tmp.MouseEnter -= MouseEnterHandler;
				}
				_PicValidateData = value;
				tmp = _PicValidateData;
				if ((tmp != null)) {
					tmp.Click += ClickHandler;
					tmp.MouseEnter += MouseEnterHandler;
				}
			}
		}
        /// <summary>
        /// The TabPage and cboCapacity setters below carry no Synchronized attribute, unlike most
        /// setters in this class, so assigning them takes no lock on the form.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage33
        {
            get
            {
                return _TabPage33;
            }
            set
            {
                _TabPage33 = value;
            }
        }
        internal virtual System.Windows.Forms.TabPage TabPage34
        {
            get
            {
                return _TabPage34;
            }
            set
            {
                _TabPage34 = value;
            }
        }
        internal virtual System.Windows.Forms.ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }
            set
            {
                _cboCapacity = value;
            }
        }
		/// <summary>
		/// These three plan-of-accounts combos store only the reference. Changing their selection
		/// runs no handler through this class's wiring.
		/// </summary>
		internal virtual ComboBox cboPLAcctFlg {
			get { return _cboPLAcctFlg; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboPLAcctFlg = value; }
		}
		internal virtual ComboBox cboPLAcntPrepAsperAGM {
			get { return _cboPLAcntPrepAsperAGM; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboPLAcntPrepAsperAGM = value; }
		}
		internal virtual ComboBox cboPLAcntPrepSchedVICompAct {
			get { return _cboPLAcntPrepSchedVICompAct; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboPLAcntPrepSchedVICompAct = value; }
		}

		/// <summary>
		/// The tenant group box is stored without event wiring; sprTenantDetails further down holds
		/// its own Advance and MouseDown handlers.
		/// </summary>
		internal virtual global::System.Windows.Forms.GroupBox grbTenant {
			get { return _grbTenant; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _grbTenant = value; }
		}
		internal virtual Label lblFillFrom {
			get { return _lblFillFrom; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _lblFillFrom = value; }
		}
        /// <summary>
        /// This setter is not marked Synchronized, and it passes method groups straight to += and
        /// -=, which builds a new delegate on each line. Removal still works because delegates are
        /// matched by method and target, not by instance.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
        {
            get
            {
                return _sprCG112A;
            }
            set
            {
                // Four events are tracked for this grid, including EditChange, which the IAS grid
                // does not wire; keep both lists here in step.
                if (_sprCG112A != null)
                {
                    _sprCG112A.MouseDown -= sprCG112A_MouseDown;
                    _sprCG112A.Advance -= sprCG112A_Advance;
                    _sprCG112A.Change -= sprCG112A_Change;
                    _sprCG112A.EditChange -= sprCG112A_EditChange;
                }

                // If the same grid instance is assigned again, its handlers are removed and then
                // added back, so each one still fires once per event.
                _sprCG112A = value;
                if (_sprCG112A != null)
                {
                    _sprCG112A.MouseDown += sprCG112A_MouseDown;
                    _sprCG112A.Advance += sprCG112A_Advance;
                    _sprCG112A.Change += sprCG112A_Change;
                    _sprCG112A.EditChange += sprCG112A_EditChange;
                }
            }
        }
        /// <summary>
        /// The sheet property is a plain, unsynchronized store; replacing the sheet touches none of
        /// the grid's four subscriptions.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
        {
            get
            {
                return _sprCG112A_Sheet1;
            }
            set
            {
                _sprCG112A_Sheet1 = value;
            }
        }
        /// <summary>
        /// Same four-event wiring as sprCG112A, bound to the CG115AD handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD
        {
            get
            {
                return _sprCG115AD;
            }
            set
            {
                // The detach and attach lists must name the same four handlers, or a grid that is
                // replaced will keep a stale subscription or lose one.
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.MouseDown -= sprCG115AD_MouseDown;
                    _sprCG115AD.Advance -= sprCG115AD_Advance;
                    _sprCG115AD.Change -= sprCG115AD_Change;
                    _sprCG115AD.EditChange -= sprCG115AD_EditChange;
                }

                // A null value clears the field and skips attaching, leaving the old grid fully
                // unhooked.
                _sprCG115AD = value;
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.MouseDown += sprCG115AD_MouseDown;
                    _sprCG115AD.Advance += sprCG115AD_Advance;
                    _sprCG115AD.Change += sprCG115AD_Change;
                    _sprCG115AD.EditChange += sprCG115AD_EditChange;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
        {
            get
            {
                return _sprCG115AD_Sheet1;
            }
            set
            {
                _sprCG115AD_Sheet1 = value;
            }
        }

		/// <summary>
		/// Only Change is wired. The local changeHandler is built once per call and serves both the
		/// removal and the addition.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses {
			get { return _sprCGSetOffLOsses; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.ChangeEventHandler changeHandler = this.sprCGSetOffLOsses_Change;
				if (_sprCGSetOffLOsses != null) {
					_sprCGSetOffLOsses.Change -= changeHandler;
				}
				_sprCGSetOffLOsses = value;
				if (_sprCGSetOffLOsses != null) {
					_sprCGSetOffLOsses.Change += changeHandler;
				}
			}
		}
		/// <summary>
		/// Same single Change wiring, written with a tmp local that is read again after the
		/// assignment.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff {
			get { return _sprCurrYearSetoff; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.ChangeEventHandler handler = sprCurrYearSetoff_Change;
				var tmp = _sprCurrYearSetoff;
				if ((tmp != null)) {
					tmp.Change -= handler;
				}
				_sprCurrYearSetoff = value;
				tmp = _sprCurrYearSetoff;
				if ((tmp != null)) {
					tmp.Change += handler;
				}
			}
		}
        /// <summary>
        /// Plain fields for the deduction grid and its sheet; assigning them wires no grid events.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread sprDeduction;
        private FarPoint.Win.Spread.SheetView sprDeduction_Sheet1;

        /// <summary>
        /// MouseDown, Leave and Enter are reached through a cast to Control, while Advance is a
        /// Spread event used on the grid type. The four delegates are created once with explicit
        /// constructors and reused in both blocks.
        /// </summary>
        internal virtual global::FarPoint.Win.Spread.FpSpread sprFrnCompImmediatePrntCompDtls
        {
            get
            {
                return this._sprFrnCompImmediatePrntCompDtls;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // These locals are named after delegate types (MouseEventHandler, EventHandler and
                // so on). Inside this setter those short names mean the locals, which is why the
                // constructors are written with global:: qualified type names.
                var MouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprFrnCompImmediatePrntCompDtls_MouseDown);
                var EventHandler = new global::System.EventHandler(this.sprFrnCompImmediatePrntCompDtls_Leave);
                var EventHandler2 = new global::System.EventHandler(this.sprFrnCompImmediatePrntCompDtls_Enter);
                var AdvanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprFrnCompImmediatePrntCompDtls_Advance);
                // fpSpread holds the outgoing grid for the detach block and is reloaded with the
                // incoming grid after the field is assigned.
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprFrnCompImmediatePrntCompDtls;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown -= MouseEventHandler;
                    ((Control)fpSpread).Leave -= EventHandler;
                    ((Control)fpSpread).Enter -= EventHandler2;
                    fpSpread.Advance -= AdvanceEventHandler;
                }

                this._sprFrnCompImmediatePrntCompDtls = value;
                fpSpread = this._sprFrnCompImmediatePrntCompDtls;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown += MouseEventHandler;
                    ((Control)fpSpread).Leave += EventHandler;
                    ((Control)fpSpread).Enter += EventHandler2;
                    fpSpread.Advance += AdvanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprFrnCompImmediatePrntCompDtls_Sheet1
        {
            get
            {
                return this._sprFrnCompImmediatePrntCompDtls_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprFrnCompImmediatePrntCompDtls_Sheet1 = value;
            }
        }

        /// <summary>
        /// The same four events as the immediate-parent grid, bound to the UltimatePrntCompDtls
        /// handlers and built the same way.
        /// </summary>
        internal virtual global::FarPoint.Win.Spread.FpSpread sprFrnCompUltimatePrntCompDtls
        {
            get
            {
                return this._sprFrnCompUltimatePrntCompDtls;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var MouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprFrnCompUltimatePrntCompDtls_MouseDown);
                var EventHandler = new global::System.EventHandler(this.sprFrnCompUltimatePrntCompDtls_Leave);
                var EventHandler2 = new global::System.EventHandler(this.sprFrnCompUltimatePrntCompDtls_Enter);
                var AdvanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprFrnCompUltimatePrntCompDtls_Advance);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprFrnCompUltimatePrntCompDtls;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown -= MouseEventHandler;
                    ((Control)fpSpread).Leave -= EventHandler;
                    ((Control)fpSpread).Enter -= EventHandler2;
                    fpSpread.Advance -= AdvanceEventHandler;
                }

                this._sprFrnCompUltimatePrntCompDtls = value;
                fpSpread = this._sprFrnCompUltimatePrntCompDtls;
                if (fpSpread != null)
                {
                    ((Control)fpSpread).MouseDown += MouseEventHandler;
                    ((Control)fpSpread).Leave += EventHandler;
                    ((Control)fpSpread).Enter += EventHandler2;
                    fpSpread.Advance += AdvanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprFrnCompUltimatePrntCompDtls_Sheet1
        {
            get
            {
                return this._sprFrnCompUltimatePrntCompDtls_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprFrnCompUltimatePrntCompDtls_Sheet1 = value;
            }
        }

		/// <summary>
		/// Advance, Change and MouseDown are wired. HPAdvanceNext below works on the sheet held by
		/// sprHouseProperty_Sheet1, the property that follows.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.FpSpread sprHouseProperty {
			get { return _sprHouseProperty; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprHouseProperty_Advance;
				global::FarPoint.Win.Spread.ChangeEventHandler changeHandler = this.sprHouseProperty_Change;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprHouseProperty_MouseDown;
				if (_sprHouseProperty != null) {
					_sprHouseProperty.Advance -= advanceHandler;
					_sprHouseProperty.Change -= changeHandler;
					((global::System.Windows.Forms.Control)_sprHouseProperty).MouseDown -= mouseDownHandler;
				}
				_sprHouseProperty = value;
				if (_sprHouseProperty != null) {
					_sprHouseProperty.Advance += advanceHandler;
					_sprHouseProperty.Change += changeHandler;
					((global::System.Windows.Forms.Control)_sprHouseProperty).MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1 {
			get { return _sprHouseProperty_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprHouseProperty_Sheet1 = value; }
		}
        internal virtual FarPoint.Win.Spread.FpSpread sprIASDetails
        {
            get
            {
                return _sprIASDetails;
            }
            set
            {
                // All three grid handlers are removed from the outgoing grid together, so a
                // swapped-out sheet cannot keep raising Change, Advance or MouseDown into this
                // form.
                if (_sprIASDetails != null)
                {
                    _sprIASDetails.Change -= sprIASDetails_Change;
                    _sprIASDetails.Advance -= sprIASDetails_Advance;
                    _sprIASDetails.MouseDown -= sprIASDetails_MouseDown;
                }

                // Assignment sits between the detach and attach blocks; moving it before the
                // detach block would unhook the new grid instead of the old one.
                _sprIASDetails = value;
                // Every handler removed above is added again here, so the detach and attach lists
                // must stay the same when an event is added or dropped.
                if (_sprIASDetails != null)
                {
                    _sprIASDetails.Change += sprIASDetails_Change;
                    _sprIASDetails.Advance += sprIASDetails_Advance;
                    _sprIASDetails.MouseDown += sprIASDetails_MouseDown;
                }
            }
        }
        /// <summary>
        /// The sheet view has no handlers of its own; its grid's events are wired through
        /// sprIASDetails, so replacing only the sheet leaves that wiring in place.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprIASDetails_Sheet1
        {
            get
            {
                return _sprIASDetails_Sheet1;
            }
            set
            {
                _sprIASDetails_Sheet1 = value;
            }
        }

		/// <summary>
		/// Only Advance and MouseDown are wired for the co-owner grid, so edits and focus changes
		/// reach no handler through this setter.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp {
			get { return _sprITR2CoOwnerProp; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprITR2CoOwnerProp_Advance;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprITR2CoOwnerProp_MouseDown;
				if (_sprITR2CoOwnerProp != null) {
					_sprITR2CoOwnerProp.Advance -= advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2CoOwnerProp).MouseDown -= mouseDownHandler;
				}
				_sprITR2CoOwnerProp = value;
				if (_sprITR2CoOwnerProp != null) {
					_sprITR2CoOwnerProp.Advance += advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2CoOwnerProp).MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1 {
			get { return _sprITR2CoOwnerProp_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprITR2CoOwnerProp_Sheet1 = value; }
		}
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
        {
            get
            {
                return _sprITR2SchFAB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler names mix the ITR2SchFAB and SchITR2FAB spellings. Each name must
                // match the method declared elsewhere in the class exactly, or this line will not
                // compile.
                EditorNotifyEventHandler ComboCloseUpEventHandler = sprSchITR2FAB_ComboCloseUp;
                KeyEventHandler KeyDownEventHandler = sprITR2SchFAB_KeyDown;
                KeyEventHandler KeyUpEventHandler = sprITR2SchFAB_KeyUp;
                MouseEventHandler MouseDownEventHandler = sprITR2SchFAB_MouseDown;
                AdvanceEventHandler AdvanceEventHandler = sprITR2SchFAB_Advance;
                EventHandler LeaveEventHandler = sprSchITR2FAB_Leave;
                EventHandler EnterEventHandler = sprITR2SchFAB_Enter;
                // Same detach, assign, attach order as the FAC grid. The old FAB grid releases all
                // seven handlers before the field changes.
                if (_sprITR2SchFAB != null)
                {
                    _sprITR2SchFAB.ComboCloseUp -= ComboCloseUpEventHandler;
                    ((Control)_sprITR2SchFAB).KeyDown -= KeyDownEventHandler;
                    ((Control)_sprITR2SchFAB).KeyUp -= KeyUpEventHandler;
                    ((Control)_sprITR2SchFAB).MouseDown -= MouseDownEventHandler;
                    _sprITR2SchFAB.Advance -= AdvanceEventHandler;
                    ((Control)_sprITR2SchFAB).Leave -= LeaveEventHandler;
                    ((Control)_sprITR2SchFAB).Enter -= EnterEventHandler;
                }
                // From here on, every event from the new FAB grid reaches this form through the
                // handlers wired below.
                _sprITR2SchFAB = value;
                if (_sprITR2SchFAB != null)
                {
                    _sprITR2SchFAB.ComboCloseUp += ComboCloseUpEventHandler;
                    ((Control)_sprITR2SchFAB).KeyDown += KeyDownEventHandler;
                    ((Control)_sprITR2SchFAB).KeyUp += KeyUpEventHandler;
                    ((Control)_sprITR2SchFAB).MouseDown += MouseDownEventHandler;
                    _sprITR2SchFAB.Advance += AdvanceEventHandler;
                    ((Control)_sprITR2SchFAB).Leave += LeaveEventHandler;
                    ((Control)_sprITR2SchFAB).Enter += EnterEventHandler;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
        {
            get
            {
                return _sprITR2SchFAB_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAB_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
        {
            get
            {
                return _sprITR2SchFAC;
            }
            // Synchronized locks the form instance for the whole setter, so detach, assign and
            // attach run as one step against any other synchronized accessor on this form.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each setter builds its delegates before touching the field. Removal with -=
                // works because two delegates for the same method on the same form instance
                // compare equal, so a fresh delegate can detach one created in an earlier call.
                EditorNotifyEventHandler ComboCloseUpEventHandler = sprSchITR2FAC_ComboCloseUp;
                KeyEventHandler KeyDownEventHandler = sprITR2SchFAC_KeyDown;
                KeyEventHandler KeyUpEventHandler = sprITR2SchFAC_KeyUp;
                MouseEventHandler MouseDownEventHandler = sprITR2SchFAC_MouseDown;
                AdvanceEventHandler AdvanceEventHandler = sprITR2SchFAC_Advance;
                EventHandler LeaveEventHandler = sprITR2SchFAC_Leave;
                EventHandler EnterEventHandler = sprSchITR2FAC_Enter;
                // Handlers come off the outgoing grid first. Otherwise that grid would keep
                // calling into this form after replacement, and reassigning the same grid would
                // fire every handler twice.
                if (_sprITR2SchFAC != null)
                {
                    // ComboCloseUp and Advance are Spread events and are used on the grid type as
                    // is. The keyboard, mouse and focus events go through a cast to Control, so
                    // they always bind to the events Control declares.
                    _sprITR2SchFAC.ComboCloseUp -= ComboCloseUpEventHandler;
                    ((Control)_sprITR2SchFAC).KeyDown -= KeyDownEventHandler;
                    ((Control)_sprITR2SchFAC).KeyUp -= KeyUpEventHandler;
                    ((Control)_sprITR2SchFAC).MouseDown -= MouseDownEventHandler;
                    _sprITR2SchFAC.Advance -= AdvanceEventHandler;
                    ((Control)_sprITR2SchFAC).Leave -= LeaveEventHandler;
                    ((Control)_sprITR2SchFAC).Enter -= EnterEventHandler;
                }
                // The field is assigned only after the old grid is detached, so the removal lines
                // above always see the previous grid and never the new one.
                _sprITR2SchFAC = value;
                // Setting null leaves the grid detached and wires nothing. That path runs when the
                // form drops its grid reference.
                if (_sprITR2SchFAC != null)
                {
                    // The attach list must mirror the detach list above it. A handler added here
                    // but not removed there survives a swap and runs twice after the next
                    // reassignment.
                    _sprITR2SchFAC.ComboCloseUp += ComboCloseUpEventHandler;
                    ((Control)_sprITR2SchFAC).KeyDown += KeyDownEventHandler;
                    ((Control)_sprITR2SchFAC).KeyUp += KeyUpEventHandler;
                    ((Control)_sprITR2SchFAC).MouseDown += MouseDownEventHandler;
                    _sprITR2SchFAC.Advance += AdvanceEventHandler;
                    ((Control)_sprITR2SchFAC).Leave += LeaveEventHandler;
                    ((Control)_sprITR2SchFAC).Enter += EnterEventHandler;
                }
            }
        }
        /// <summary>
        /// The sheet properties only store a reference and wire no events. Everything a sheet
        /// raises reaches the form through its owning FpSpread.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
        {
            get
            {
                return _sprITR2SchFAC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // No handlers are attached here, so replacing the sheet leaves the subscriptions
                // on the grid unchanged.
                _sprITR2SchFAC_Sheet1 = value;
            }
        }

		/// <summary>
		/// Seven events, as on the FAB and FAC grids. ComboCloseUp and Enter go to sprSchITR2FAD_
		/// handlers and the rest to sprITR2SchFAD_ ones.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAD {
			get { return _sprITR2SchFAD; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = this.sprSchITR2FAD_ComboCloseUp;
				global::System.Windows.Forms.KeyEventHandler keyDownHandler = this.sprITR2SchFAD_KeyDown;
				global::System.Windows.Forms.KeyEventHandler keyUpHandler = this.sprITR2SchFAD_KeyUp;
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprITR2SchFAD_Advance;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprITR2SchFAD_MouseDown;
				global::System.EventHandler enterHandler = this.sprSchITR2FAD_Enter;
				global::System.EventHandler leaveHandler = this.sprITR2SchFAD_Leave;
				// Here Advance is detached before MouseDown, unlike FAB. The order does not matter
				// as long as each event appears once in both the detach list and the attach list.
				if (_sprITR2SchFAD != null) {
					_sprITR2SchFAD.ComboCloseUp -= comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).KeyDown -= keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).KeyUp -= keyUpHandler;
					_sprITR2SchFAD.Advance -= advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).MouseDown -= mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).Enter -= enterHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).Leave -= leaveHandler;
				}
				_sprITR2SchFAD = value;
				if (_sprITR2SchFAD != null) {
					_sprITR2SchFAD.ComboCloseUp += comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).KeyDown += keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).KeyUp += keyUpHandler;
					_sprITR2SchFAD.Advance += advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).MouseDown += mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).Enter += enterHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).Leave += leaveHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1 {
			get { return _sprITR2SchFAD_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprITR2SchFAD_Sheet1 = value; }
		}

		/// <summary>
		/// Five events: no KeyDown or KeyUp handler is wired for this grid, and ComboCloseUp binds
		/// the method with the 1 suffix.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAE {
			get { return _sprITR2SchFAE; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = this.sprITR2SchFAE_ComboCloseUp1;
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprITR2SchFAE_Advance;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprITR2SchFAE_MouseDown;
				global::System.EventHandler leaveHandler = this.sprITR2SchFAE_Leave;
				global::System.EventHandler enterHandler = this.sprSchITR2FAE_Enter;
				if (_sprITR2SchFAE != null) {
					_sprITR2SchFAE.ComboCloseUp -= comboCloseUpHandler;
					_sprITR2SchFAE.Advance -= advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAE).MouseDown -= mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAE).Leave -= leaveHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAE).Enter -= enterHandler;
				}
				_sprITR2SchFAE = value;
				if (_sprITR2SchFAE != null) {
					_sprITR2SchFAE.ComboCloseUp += comboCloseUpHandler;
					_sprITR2SchFAE.Advance += advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAE).MouseDown += mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAE).Leave += leaveHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAE).Enter += enterHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1 {
			get { return _sprITR2SchFAE_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprITR2SchFAE_Sheet1 = value; }
		}

		/// <summary>
		/// Seven events; only ComboCloseUp uses the sprSchITR2FAF spelling.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAF {
			get { return _sprITR2SchFAF; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = this.sprSchITR2FAF_ComboCloseUp;
				global::System.Windows.Forms.KeyEventHandler keyDownHandler = this.sprITR2SchFAF_KeyDown;
				global::System.Windows.Forms.KeyEventHandler keyUpHandler = this.sprITR2SchFAF_KeyUp;
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprITR2SchFAF_Advance;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprITR2SchFAF_MouseDown;
				global::System.EventHandler enterHandler = this.sprITR2SchFAF_Enter;
				global::System.EventHandler leaveHandler = this.sprITR2SchFAF_Leave;
				if (_sprITR2SchFAF != null) {
					_sprITR2SchFAF.ComboCloseUp -= comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).KeyDown -= keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).KeyUp -= keyUpHandler;
					_sprITR2SchFAF.Advance -= advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).MouseDown -= mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).Enter -= enterHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).Leave -= leaveHandler;
				}
				_sprITR2SchFAF = value;
				if (_sprITR2SchFAF != null) {
					_sprITR2SchFAF.ComboCloseUp += comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).KeyDown += keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).KeyUp += keyUpHandler;
					_sprITR2SchFAF.Advance += advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).MouseDown += mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).Enter += enterHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).Leave += leaveHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1 {
			get { return _sprITR2SchFAF_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprITR2SchFAF_Sheet1 = value; }
		}

		/// <summary>
		/// Seven events, all bound to sprITR2SchFAG_ handlers.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAG {
			get { return _sprITR2SchFAG; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = this.sprITR2SchFAG_ComboCloseUp;
				global::System.Windows.Forms.KeyEventHandler keyDownHandler = this.sprITR2SchFAG_KeyDown;
				global::System.Windows.Forms.KeyEventHandler keyUpHandler = this.sprITR2SchFAG_KeyUp;
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprITR2SchFAG_Advance;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprITR2SchFAG_MouseDown;
				global::System.EventHandler leaveHandler = this.sprITR2SchFAG_Leave;
				global::System.EventHandler enterHandler = this.sprITR2SchFAG_Enter;
				if (_sprITR2SchFAG != null) {
					_sprITR2SchFAG.ComboCloseUp -= comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).KeyDown -= keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).KeyUp -= keyUpHandler;
					_sprITR2SchFAG.Advance -= advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).MouseDown -= mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).Leave -= leaveHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).Enter -= enterHandler;
				}
				_sprITR2SchFAG = value;
				if (_sprITR2SchFAG != null) {
					_sprITR2SchFAG.ComboCloseUp += comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).KeyDown += keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).KeyUp += keyUpHandler;
					_sprITR2SchFAG.Advance += advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).MouseDown += mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).Leave += leaveHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).Enter += enterHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1 {
			get { return _sprITR2SchFAG_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprITR2SchFAG_Sheet1 = value; }
		}

		/// <summary>
		/// Five events with no Enter or Leave, so focusing or leaving this grid runs no handler of
		/// this form.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchdFSI {
			get { return _sprITR2SchdFSI; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = this.sprITR2SchdFSI_ComboCloseUp;
				global::System.Windows.Forms.KeyEventHandler keyDownHandler = this.sprITR2SchdFSI_KeyDown;
				global::System.Windows.Forms.KeyEventHandler keyUpHandler = this.sprITR2SchdFSI_KeyUp;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprITR2SchdFSI_MouseDown;
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprITR2SchdFSI_Advance;
				if (_sprITR2SchdFSI != null) {
					_sprITR2SchdFSI.ComboCloseUp -= comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchdFSI).KeyDown -= keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchdFSI).KeyUp -= keyUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchdFSI).MouseDown -= mouseDownHandler;
					_sprITR2SchdFSI.Advance -= advanceHandler;
				}
				_sprITR2SchdFSI = value;
				if (_sprITR2SchdFSI != null) {
					_sprITR2SchdFSI.ComboCloseUp += comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchdFSI).KeyDown += keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchdFSI).KeyUp += keyUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchdFSI).MouseDown += mouseDownHandler;
					_sprITR2SchdFSI.Advance += advanceHandler;
				}
			}
		}

        /// <summary>
        /// Change runs sprITRDetails_Change below, which totals a column chosen by ITRDetailsTag
        /// into txtITRDetails. MouseDown and Advance are wired alongside it.
        /// </summary>
        internal virtual global::FarPoint.Win.Spread.FpSpread sprITRDetails
        {
            get
            {
                return this._sprITRDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var ChangeEventHandler = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprITRDetails_Change);
                var MouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprITRDetails_MouseDown);
                var AdvanceEventHandler = new global::FarPoint.Win.Spread.AdvanceEventHandler(this.sprITRDetails_Advance);
                // Same detach, assign, reload, attach order as the foreign-company grids, with
                // three events.
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprITRDetails;
                if (fpSpread != null)
                {
                    fpSpread.Change -= ChangeEventHandler;
                    ((Control)fpSpread).MouseDown -= MouseEventHandler;
                    fpSpread.Advance -= AdvanceEventHandler;
                }

                this._sprITRDetails = value;
                fpSpread = this._sprITRDetails;
                if (fpSpread != null)
                {
                    fpSpread.Change += ChangeEventHandler;
                    ((Control)fpSpread).MouseDown += MouseEventHandler;
                    fpSpread.Advance += AdvanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
        {
            get
            {
                return this._sprITRDetails_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprITRDetails_Sheet1 = value;
            }
        }

        /// <summary>
        /// Only ButtonClicked and Change are wired, so focus and mouse events on this grid reach no
        /// handler through this setter.
        /// </summary>
        internal virtual global::FarPoint.Win.Spread.FpSpread sprIndPL
        {
            get
            {
                return this._sprIndPL;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var buttonClickedEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprIndPL_ButtonClicked);
                var changeEventHandler1 = new global::FarPoint.Win.Spread.ChangeEventHandler(this.sprIndPL_Change);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprIndPL;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked -= buttonClickedEventHandler;
                    fpSpread.Change -= changeEventHandler1;
                }

                this._sprIndPL = value;
                fpSpread = this._sprIndPL;
                if (fpSpread != null)
                {
                    fpSpread.ButtonClicked += buttonClickedEventHandler;
                    fpSpread.Change += changeEventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprIndPL_Sheet1
        {
            get
            {
                return this._sprIndPL_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprIndPL_Sheet1 = value;
            }
        }
		internal virtual FarPoint.Win.Spread.SheetView sprMATC_Sheet1 {
			get { return _sprMATC_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprMATC_Sheet1 = value; }
		}
		internal virtual FarPoint.Win.Spread.SheetView sprMAT_Sheet1 {
			get { return _sprMAT_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprMAT_Sheet1 = value; }
		}

        internal virtual FarPoint.Win.Spread.SheetView sprManu_Ac_Ind_Sheet1
        {
            get
            {
                return this._sprManu_Ac_Ind_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprManu_Ac_Ind_Sheet1 = value;
            }
        }

        /// <summary>
        /// ComboCloseUp1, MouseDown, Leave and Enter are wired. There are no keyboard or Advance
        /// events, so moving past the last cell runs no handler here.
        /// </summary>
        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FA2
        {
            get
            {
                return this._sprSchITR2FA2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EditorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSchITR2FA2_ComboCloseUp1);
                var MouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprSchITR2FA2_MouseDown);
                var EventHandler = new global::System.EventHandler(this.sprSchITR2FA2_Leave);
                var EventHandler2 = new global::System.EventHandler(this.sprSchITR2FA2_Enter);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchITR2FA2;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= EditorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown -= MouseEventHandler;
                    ((Control)fpSpread).Leave -= EventHandler;
                    ((Control)fpSpread).Enter -= EventHandler2;
                }

                this._sprSchITR2FA2 = value;
                fpSpread = this._sprSchITR2FA2;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += EditorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown += MouseEventHandler;
                    ((Control)fpSpread).Leave += EventHandler;
                    ((Control)fpSpread).Enter += EventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
        {
            get
            {
                return this._sprSchITR2FA2_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprSchITR2FA2_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same four events as FA2, bound to the FA3 handlers in the same order.
        /// </summary>
        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FA3
        {
            get
            {
                return this._sprSchITR2FA3;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EditorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSchITR2FA3_ComboCloseUp1);
                var MouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprSchITR2FA3_MouseDown);
                var EventHandler = new global::System.EventHandler(this.sprSchITR2FA3_Leave);
                var EventHandler2 = new global::System.EventHandler(this.sprSchITR2FA3_Enter);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchITR2FA3;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= EditorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown -= MouseEventHandler;
                    ((Control)fpSpread).Leave -= EventHandler;
                    ((Control)fpSpread).Enter -= EventHandler2;
                }

                this._sprSchITR2FA3 = value;
                fpSpread = this._sprSchITR2FA3;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += EditorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown += MouseEventHandler;
                    ((Control)fpSpread).Leave += EventHandler;
                    ((Control)fpSpread).Enter += EventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
        {
            get
            {
                return this._sprSchITR2FA3_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprSchITR2FA3_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same four events as FA2 and FA3, but here EventHandler holds Enter and EventHandler2
        /// holds Leave, the reverse of those two. The local names do not mean the same event across
        /// these setters.
        /// </summary>
        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FA4
        {
            get
            {
                return this._sprSchITR2FA4;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EditorNotifyEventHandler = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSchITR2FA4_ComboCloseUp1);
                var MouseEventHandler = new global::System.Windows.Forms.MouseEventHandler(this.sprSchITR2FA4_MouseDown);
                var EventHandler = new global::System.EventHandler(this.sprSchITR2FA4_Enter);
                var EventHandler2 = new global::System.EventHandler(this.sprSchITR2FA4_Leave);
                global::FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchITR2FA4;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp -= EditorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown -= MouseEventHandler;
                    ((Control)fpSpread).Enter -= EventHandler;
                    ((Control)fpSpread).Leave -= EventHandler2;
                }

                this._sprSchITR2FA4 = value;
                fpSpread = this._sprSchITR2FA4;
                if (fpSpread != null)
                {
                    fpSpread.ComboCloseUp += EditorNotifyEventHandler;
                    ((Control)fpSpread).MouseDown += MouseEventHandler;
                    ((Control)fpSpread).Enter += EventHandler;
                    ((Control)fpSpread).Leave += EventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
        {
            get
            {
                return this._sprSchITR2FA4_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprSchITR2FA4_Sheet1 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
        {
            get
            {
                return _sprSchITR2FAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The FAA grid binds the ComboCloseUp1 and Advance1 handlers. Those are the
                // methods its events call, not any handler without the suffix.
                EditorNotifyEventHandler ComboCloseUpEventHandler = sprSchITR2FAA_ComboCloseUp1;
                KeyEventHandler KeyDownEventHandler = sprSchITR2FAA_KeyDown;
                KeyEventHandler KeyUpEventHandler = sprSchITR2FAA_KeyUp;
                MouseEventHandler MouseDownEventHandler = sprSchITR2FAA_MouseDown;
                AdvanceEventHandler AdvanceEventHandler = sprSchITR2FAA_Advance1;
                EventHandler LeaveEventHandler = sprSchITR2FAA_Leave;
                EventHandler EnterEventHandler = sprSchITR2FAA_Enter;
                // Detaching before replacing keeps one subscription per handler for each grid
                // instance, even when the same grid is assigned again.
                if (_sprSchITR2FAA != null)
                {
                    _sprSchITR2FAA.ComboCloseUp -= ComboCloseUpEventHandler;
                    ((Control)_sprSchITR2FAA).KeyDown -= KeyDownEventHandler;
                    ((Control)_sprSchITR2FAA).KeyUp -= KeyUpEventHandler;
                    ((Control)_sprSchITR2FAA).MouseDown -= MouseDownEventHandler;
                    _sprSchITR2FAA.Advance -= AdvanceEventHandler;
                    ((Control)_sprSchITR2FAA).Leave -= LeaveEventHandler;
                    ((Control)_sprSchITR2FAA).Enter -= EnterEventHandler;
                }
                // Assignment sits between the two null checks, so a null or unchanged value still
                // passes through both blocks safely.
                _sprSchITR2FAA = value;
                if (_sprSchITR2FAA != null)
                {
                    _sprSchITR2FAA.ComboCloseUp += ComboCloseUpEventHandler;
                    ((Control)_sprSchITR2FAA).KeyDown += KeyDownEventHandler;
                    ((Control)_sprSchITR2FAA).KeyUp += KeyUpEventHandler;
                    ((Control)_sprSchITR2FAA).MouseDown += MouseDownEventHandler;
                    _sprSchITR2FAA.Advance += AdvanceEventHandler;
                    ((Control)_sprSchITR2FAA).Leave += LeaveEventHandler;
                    ((Control)_sprSchITR2FAA).Enter += EnterEventHandler;
                }
            }
        }
		internal virtual FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1 {
			get { return _sprSetoffBfLosses_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprSetoffBfLosses_Sheet1 = value; }
		}

		/// <summary>
		/// Advance and MouseDown only; the tenant grid sits beside grbTenant above.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.FpSpread sprTenantDetails {
			get { return _sprTenantDetails; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprTenantDetails_Advance;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprTenantDetails_MouseDown;
				if (_sprTenantDetails != null) {
					_sprTenantDetails.Advance -= advanceHandler;
					((global::System.Windows.Forms.Control)_sprTenantDetails).MouseDown -= mouseDownHandler;
				}
				_sprTenantDetails = value;
				if (_sprTenantDetails != null) {
					_sprTenantDetails.Advance += advanceHandler;
					((global::System.Windows.Forms.Control)_sprTenantDetails).MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1 {
			get { return _sprTenantDetails_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprTenantDetails_Sheet1 = value; }
		}

        internal virtual FarPoint.Win.Spread.SheetView spr_Trading_Ind_Sheet1
        {
            get
            {
                return this._spr_Trading_Ind_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._spr_Trading_Ind_Sheet1 = value;
            }
        }

        internal virtual TextBox txtAgriIncome
        {
            get
            {
                return this._txtAgriIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This box has no TextChanged handler, so changing it does not recalculate linked
                // totals through this property.
                this._txtAgriIncome = value;
            }
        }
		/// <summary>
		/// Like txtAmtOfTaxWithCred, a plain text-box property. Of these three, only
		/// txtAmtTaxCredUs115JAA has a TextChanged handler.
		/// </summary>
		internal virtual TextBox txtAmtMATLiabAllAssYrAvailSubseqYr {
			get { return _txtAmtMATLiabAllAssYrAvailSubseqYr; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtAmtMATLiabAllAssYrAvailSubseqYr = value; }
		}
		internal virtual TextBox txtAmtOfTaxWithCred {
			get { return _txtAmtOfTaxWithCred; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtAmtOfTaxWithCred = value; }
		}
		/// <summary>
		/// Uses the tmp-local form of the detach and attach pattern, with its own TextChanged
		/// handler.
		/// </summary>
		internal virtual TextBox txtAmtTaxCredUs115JAA {
			get { return _txtAmtTaxCredUs115JAA; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtAmtTaxCredUs115JAA_TextChanged;
				var tmp = _txtAmtTaxCredUs115JAA;
				if ((tmp != null)) {
					tmp.TextChanged -= handler;
				}
				_txtAmtTaxCredUs115JAA = value;
				tmp = _txtAmtTaxCredUs115JAA;
				if ((tmp != null)) {
					tmp.TextChanged += handler;
				}
			}
		}

        internal virtual TextBox txtBalanceAftSetOff
        {
            get
            {
                return this._txtBalanceAftSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Edits to the balance after set-off start a further handler. Totals downstream of
                // this box may be refreshed from here.
                EventHandler value2 = new EventHandler(this.txtBalanceAftSetOff_TextChanged);
                if (this._txtBalanceAftSetOff != null)
                {
                    this._txtBalanceAftSetOff.TextChanged -= value2;
                }
                this._txtBalanceAftSetOff = value;
                if (this._txtBalanceAftSetOff != null)
                {
                    this._txtBalanceAftSetOff.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtBalanceTotalIncome
        {
            get
            {
                return this._txtBalanceTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Programmatic writes to this box also raise TextChanged. Any handler that writes
                // back into a box in the same chain can re-enter itself.
                EventHandler value2 = new EventHandler(this.txtBalanceTotalIncome_TextChanged);
                if (this._txtBalanceTotalIncome != null)
                {
                    this._txtBalanceTotalIncome.TextChanged -= value2;
                }
                this._txtBalanceTotalIncome = value;
                if (this._txtBalanceTotalIncome != null)
                {
                    this._txtBalanceTotalIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtBfLossesSetOff
        {
            get
            {
                return this._txtBfLossesSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The set-off box has its own handler. Editing it is expected to refresh the
                // balance after set-off.
                EventHandler value2 = new EventHandler(this.txtBfLossesSetOff_TextChanged);
                if (this._txtBfLossesSetOff != null)
                {
                    this._txtBfLossesSetOff.TextChanged -= value2;
                }
                this._txtBfLossesSetOff = value;
                if (this._txtBfLossesSetOff != null)
                {
                    this._txtBfLossesSetOff.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtCGIncome
        {
            get
            {
                return this._txtCGIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // txtCGIncome is wired to txtVDACG_TextChanged, a handler named for a different
                // field. Any edit to this capital-gains box runs that method.
                EventHandler value2 = new EventHandler(this.txtVDACG_TextChanged);
                if (this._txtCGIncome != null)
                {
                    this._txtCGIncome.TextChanged -= value2;
                }
                this._txtCGIncome = value;
                if (this._txtCGIncome != null)
                {
                    this._txtCGIncome.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Shares txtdeemedIncome_TextChanged with txtdeemedIncome and txtdeemedEducation, so an
        /// edit in any of the three boxes runs the same handler.
        /// </summary>
        internal virtual TextBox txtDeemedSurcharge
        {
            get
            {
                return _txtDeemedSurcharge;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is held in a local so that one delegate value serves both the
                // removal from the old box and the addition to the new one.
                EventHandler handler = txtdeemedIncome_TextChanged;
                TextBox textBox = _txtDeemedSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtDeemedSurcharge = value;
                textBox = _txtDeemedSurcharge;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtGrossTaxPayable
        {
            get
            {
                return this._txtGrossTaxPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Gross tax payable is hooked. If its handler writes into another hooked box, that
                // box's handler also runs before this edit returns.
                EventHandler value2 = new EventHandler(this.txtGrossTaxPayable_TextChanged);
                if (this._txtGrossTaxPayable != null)
                {
                    this._txtGrossTaxPayable.TextChanged -= value2;
                }
                this._txtGrossTaxPayable = value;
                if (this._txtGrossTaxPayable != null)
                {
                    this._txtGrossTaxPayable.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtGrossTotalIncome
        {
            get
            {
                return this._txtGrossTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Changes in gross total income start their own handler chain. Any total derived
                // from this box depends on that handler running.
                EventHandler value2 = new EventHandler(this.txtGrossTotalIncome_TextChanged);
                if (this._txtGrossTotalIncome != null)
                {
                    this._txtGrossTotalIncome.TextChanged -= value2;
                }
                this._txtGrossTotalIncome = value;
                if (this._txtGrossTotalIncome != null)
                {
                    this._txtGrossTotalIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtHPIncome
        {
            get
            {
                return this._txtHPIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This follows the same detach, store and attach order as every hooked setter
                // here. Reordering those steps would either leak the old subscription or bind the
                // handler to a stale control.
                EventHandler value2 = new EventHandler(this.txtHPIncome_TextChanged);
                if (this._txtHPIncome != null)
                {
                    this._txtHPIncome.TextChanged -= value2;
                }
                this._txtHPIncome = value;
                if (this._txtHPIncome != null)
                {
                    this._txtHPIncome.TextChanged += value2;
                }
            }
        }
		/// <summary>
		/// A plain store; typing in this box triggers nothing through this property.
		/// </summary>
		internal virtual TextBox txtIncChargeableNormalRate {
			get { return _txtIncChargeableNormalRate; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtIncChargeableNormalRate = value; }
		}

        internal virtual TextBox txtIncSplRate
        {
            get
            {
                return this._txtIncSplRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Income at special rates has a handler on txtIncSplRate, while txtSplIncome above
                // has none. Only edits in this box propagate.
                EventHandler value2 = new EventHandler(this.txtIncSplRate_TextChanged);
                if (this._txtIncSplRate != null)
                {
                    this._txtIncSplRate.TextChanged -= value2;
                }
                this._txtIncSplRate = value;
                if (this._txtIncSplRate != null)
                {
                    this._txtIncSplRate.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtLTCG
        {
            get
            {
                return this._txtLTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // txtLTCG is bound to txtTotalSTCG_TextChanged, the same handler as txtTotalSTCG.
                // Changing that handler's logic changes the response to both boxes.
                EventHandler value2 = new EventHandler(this.txtTotalSTCG_TextChanged);
                if (this._txtLTCG != null)
                {
                    this._txtLTCG.TextChanged -= value2;
                }
                this._txtLTCG = value;
                if (this._txtLTCG != null)
                {
                    this._txtLTCG.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtLossesOfCurrentYear
        {
            get
            {
                return this._txtLossesOfCurrentYear;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The current-year losses box is hooked here. The similarly named
                // txtLossesOfCrYear above has no handler and does not recalculate.
                EventHandler value2 = new EventHandler(this.txtLossesOfCurrentYear_TextChanged);
                if (this._txtLossesOfCurrentYear != null)
                {
                    this._txtLossesOfCurrentYear.TextChanged -= value2;
                }
                this._txtLossesOfCurrentYear = value;
                if (this._txtLossesOfCurrentYear != null)
                {
                    this._txtLossesOfCurrentYear.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOtherIncome
        {
            get
            {
                return this._txtOtherIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Other income has its own handler, kept separate from txtTotalOtherSourceIncome,
                // so each edit recalculates through a different method.
                EventHandler value2 = new EventHandler(this.txtOtherIncome_TextChanged);
                if (this._txtOtherIncome != null)
                {
                    this._txtOtherIncome.TextChanged -= value2;
                }
                this._txtOtherIncome = value;
                if (this._txtOtherIncome != null)
                {
                    this._txtOtherIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtRaceHorseIncome
        {
            get
            {
                return this._txtRaceHorseIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The race-horse income box has a dedicated handler, so edits here recalculate
                // independently of txtOtherIncome.
                EventHandler value2 = new EventHandler(this.txtRaceHorseIncome_TextChanged);
                if (this._txtRaceHorseIncome != null)
                {
                    this._txtRaceHorseIncome.TextChanged -= value2;
                }
                this._txtRaceHorseIncome = value;
                if (this._txtRaceHorseIncome != null)
                {
                    this._txtRaceHorseIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSTCG30Per
        {
            get
            {
                return this._txtSTCG30Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This is the third box wired to txtSTGCAppRate_TextChanged. Renaming or splitting
                // that handler affects all three short-term boxes at once.
                EventHandler value2 = new EventHandler(this.txtSTGCAppRate_TextChanged);
                if (this._txtSTCG30Per != null)
                {
                    this._txtSTCG30Per.TextChanged -= value2;
                }
                this._txtSTCG30Per = value;
                if (this._txtSTCG30Per != null)
                {
                    this._txtSTCG30Per.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtSchSITotalIncome
        {
            get
            {
                return this._txtSchSITotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Editing the total-income box fires its own handler. If that handler writes into
                // other wrapped boxes, their handlers run in turn within the same call.
                EventHandler value2 = new EventHandler(this.txtSchSITotalIncome_TextChanged);
                if (this._txtSchSITotalIncome != null)
                {
                    this._txtSchSITotalIncome.TextChanged -= value2;
                }
                this._txtSchSITotalIncome = value;
                if (this._txtSchSITotalIncome != null)
                {
                    this._txtSchSITotalIncome.TextChanged += value2;
                }
            }
        }
        private System.Windows.Forms.TextBox txtSchdSITotal;

        internal virtual TextBox txtSplIncome
        {
            get
            {
                return this._txtSplIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This box is not hooked to any handler, so a value typed here is not propagated
                // by this wiring.
                this._txtSplIncome = value;
            }
        }

        /// <summary>
        /// Own TextChanged handler, wired with the same textBox-local pattern as the deemed boxes.
        /// </summary>
        internal virtual TextBox txtTCSPaid
        {
            get
            {
                return _txtTCSPaid;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTCSPaid_TextChanged;
                TextBox textBox = _txtTCSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtTCSPaid = value;
                textBox = _txtTCSPaid;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }
		/// <summary>
		/// Its handler is also attached to txtTaxUs115JBCurrAssYr below, so edits in either box run
		/// the same recalculation.
		/// </summary>
		internal virtual TextBox txtTaxOthProvCurrAssYr {
			get { return _txtTaxOthProvCurrAssYr; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtTaxOthProvCurrAssYr_TextChanged;
				var tmp = _txtTaxOthProvCurrAssYr;
				if ((tmp != null)) {
					tmp.TextChanged -= handler;
				}
				_txtTaxOthProvCurrAssYr = value;
				tmp = _txtTaxOthProvCurrAssYr;
				if ((tmp != null)) {
					tmp.TextChanged += handler;
				}
			}
		}

        internal virtual TextBox txtTaxPaid115JD
        {
            get
            {
                return this._txtTaxPaid115JD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Tax paid under 115JD has its own handler, separate from the payable figure, so
                // each box can trigger its own recalculation.
                EventHandler value2 = new EventHandler(this.txtTaxPaid115JD_TextChanged);
                if (this._txtTaxPaid115JD != null)
                {
                    this._txtTaxPaid115JD.TextChanged -= value2;
                }
                this._txtTaxPaid115JD = value;
                if (this._txtTaxPaid115JD != null)
                {
                    this._txtTaxPaid115JD.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtTaxPayable115JD
        {
            get
            {
                return this._txtTaxPayable115JD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This is the first alternate-minimum-tax box with a handler. Edits to tax payable
                // under 115JD recalculate through txtTaxPayable115JD_TextChanged.
                EventHandler value2 = new EventHandler(this.txtTaxPayable115JD_TextChanged);
                if (this._txtTaxPayable115JD != null)
                {
                    this._txtTaxPayable115JD.TextChanged -= value2;
                }
                this._txtTaxPayable115JD = value;
                if (this._txtTaxPayable115JD != null)
                {
                    this._txtTaxPayable115JD.TextChanged += value2;
                }
            }
        }
		/// <summary>
		/// Wired to txtTaxOthProvCurrAssYr_TextChanged rather than to a handler named for this box.
		/// </summary>
		internal virtual TextBox txtTaxUs115JBCurrAssYr {
			get { return _txtTaxUs115JBCurrAssYr; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtTaxOthProvCurrAssYr_TextChanged;
				var tmp = _txtTaxUs115JBCurrAssYr;
				if ((tmp != null)) {
					tmp.TextChanged -= handler;
				}
				_txtTaxUs115JBCurrAssYr = value;
				tmp = _txtTaxUs115JBCurrAssYr;
				if ((tmp != null)) {
					tmp.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Own TextChanged handler, wired through a local built from the method group.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtTotalDedcuctionAllowable {
			get { return _txtTotalDedcuctionAllowable; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler eventHandler = this.txtTotalDedcuctionAllowable_TextChanged;
				if (_txtTotalDedcuctionAllowable != null) {
					_txtTotalDedcuctionAllowable.TextChanged -= eventHandler;
				}
				_txtTotalDedcuctionAllowable = value;
				if (_txtTotalDedcuctionAllowable != null) {
					_txtTotalDedcuctionAllowable.TextChanged += eventHandler;
				}
			}
		}
        /// <summary>
        /// A plain field; assigning it attaches no handler.
        /// </summary>
        private System.Windows.Forms.TextBox txtTotalDeduction;

        internal virtual TextBox txtTotalOtherSourceIncome
        {
            get
            {
                return this._txtTotalOtherSourceIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A change in total other-source income triggers its own handler, and that handler
                // may update totals that depend on it.
                EventHandler value2 = new EventHandler(this.txtTotalOtherSourceIncome_TextChanged);
                if (this._txtTotalOtherSourceIncome != null)
                {
                    this._txtTotalOtherSourceIncome.TextChanged -= value2;
                }
                this._txtTotalOtherSourceIncome = value;
                if (this._txtTotalOtherSourceIncome != null)
                {
                    this._txtTotalOtherSourceIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtTotalSTCG
        {
            get
            {
                return this._txtTotalSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both txtTotalSTCG and txtLTCG route to this handler. A change in either
                // short-term or long-term totals triggers the same recalculation.
                EventHandler value2 = new EventHandler(this.txtTotalSTCG_TextChanged);
                if (this._txtTotalSTCG != null)
                {
                    this._txtTotalSTCG.TextChanged -= value2;
                }
                this._txtTotalSTCG = value;
                if (this._txtTotalSTCG != null)
                {
                    this._txtTotalSTCG.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Third box sharing txtdeemedIncome_TextChanged, after txtDeemedSurcharge and before
        /// txtdeemedIncome itself.
        /// </summary>
        internal virtual TextBox txtdeemedEducation
        {
            get
            {
                return _txtdeemedEducation;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtdeemedIncome_TextChanged;
                TextBox textBox = _txtdeemedEducation;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtdeemedEducation = value;
                textBox = _txtdeemedEducation;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// The box whose name the shared deemed handler carries; its setter is the same as the
        /// other two.
        /// </summary>
        internal virtual TextBox txtdeemedIncome
        {
            get
            {
                return _txtdeemedIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtdeemedIncome_TextChanged;
                TextBox textBox = _txtdeemedIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                 _txtdeemedIncome = value;
                textBox = _txtdeemedIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual TextBox txtdeemedTax
        {
            get
            {
                return this._txtdeemedTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The deemed-tax box follows the same detach, store and attach pattern. Setting
                // the same control twice leaves exactly one subscription.
                EventHandler value2 = new EventHandler(this.txtdeemedTax_TextChanged);
                if (this._txtdeemedTax != null)
                {
                    this._txtdeemedTax.TextChanged -= value2;
                }
                this._txtdeemedTax = value;
                if (this._txtdeemedTax != null)
                {
                    this._txtdeemedTax.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Backing field read and written by the Label212 property.
        /// </summary>
        private Label _Label212;


        /// <summary>
        /// Edits here run txtITRUAddiTaxLia_TextChanged, a handler no other box shares.
        /// </summary>
        internal virtual TextBox txtITRUAddiTaxLia
        {
            get
            {
                return _txtITRUAddiTaxLia;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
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
                _txtITRUTaxDue = value;
            }
        }

        /// <summary>
        /// No handler. PicNonEReturnAckno_Click copies this box's text, unconverted, into the Ack1b
        /// bookmark.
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
        /// Backing fields of the ITRU text boxes. The handlers below read and write them only
        /// through the properties, so replacing a box also moves its subscription.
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
            // Both outputs are zeroed first. Setting txtITRUAddiTaxLia also runs its own
            // TextChanged handler, which rebuilds net payable, and the next line then clears net
            // payable again.
            txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            txtITRUNetAmtPayable.Text = Conversions.ToString(0);
            // Holds the base for the surcharge-style percentage, in double precision.
            double lvalue;
            // Only one of the two aggregate fields is normally nonzero, because the payable
            // handler zeroes the other, so adding them picks whichever applies. Example: 40000 + 0
            // - 5000 gives 35000.
            lvalue = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
            // A result of zero or less, for example when 234F is at least the two aggregates
            // together, leaves the additional tax at 0.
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
                    // 50% case: 35001 gives 17500.5, which rounds to the even 17500.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(lvalue * 0.5d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 2)
                {
                    // 60% case: 35000 gives 21000.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(lvalue * 0.6d));
                }
                else if (cboITRUTaxReturn.SelectedIndex == 3)
                {
                    // 70% case: 35000 gives 24500.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(lvalue * 0.7d));
                }
                else
                {
                    // Reached for no selection (-1) or any index above 3.
                    txtITRUAddiTaxLia.Text = Conversions.ToString(0);
                }
            }
            else
            {
                // Sets the text to 0 even when it already holds 0; the explicit handler calls
                // below still rebuild net payable and tax due.
                txtITRUAddiTaxLia.Text = Conversions.ToString(0);
            }

            // The order matters. Net payable must be rebuilt from the new additional tax before
            // tax due reads it, and both calls are explicit in case setting the same text raises
            // no TextChanged.
            txtITRUAddiTaxLia_TextChanged(null, null);
            txtITRUTax140B_TextChanged(null, null);
        }

        /// <summary>
        /// Net payable adds the two aggregate boxes and the additional tax; 234F is not subtracted
        /// here. Continuing the example of 40000, 0 and 5000 at 25%: 40000 + 0 + 8750 gives 48750.
        /// </summary>
        private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
        {
            txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
        }

        /// <summary>
        /// Writes only txtITRUTaxDue, which has no handler, so the chain ends here. Net payable
        /// 48750 with 140B 40000 gives 8750; with 50000 it gives -1250, shown as 0.
        /// </summary>
        private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
        {
            // Tax due is net payable less the 140B payments, floored at zero. An overpayment is
            // never shown as a negative due.
            txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
            // Val reads back the text just written, so the zero floor is tested on the converted
            // number.
            if (Conversion.Val(txtITRUTaxDue.Text) < 0d)
            {
                txtITRUTaxDue.Text = Conversions.ToString(0);
            }
        }


        /// <summary>
        /// DebuggerStepThrough makes the debugger step over these accessors. The setter moves
        /// SelectedIndexChanged to the new combo, so changing the return option always triggers
        /// recalculation.
        /// </summary>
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
        /// Backing fields for the return-option combo and the two extra boxes that share the
        /// aggregate-liability handler.
        /// </summary>
        private System.Windows.Forms.ComboBox _cboITRUTaxReturn;

        private TextBox _txtITRU234F;

        private TextBox _txtITRUAggTaxLiaRefundIssue;


        /// <summary>
        /// Picking another option re-runs the whole ITRU chain with the new rate. Null arguments
        /// are fine because the handler never reads sender or e.
        /// </summary>
        private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
        {
            txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
        }


		/// <summary>
		/// Adds one house-property column that copies the last column's width, font, cell types and
		/// formulas, so each new property computes like the one before.
		/// </summary>
		private void HPAdvanceNext()
		{
			// The count is raised first, so ColumnCount - 1 is the new column and ColumnCount - 2
			// the one it copies; at least one column must already exist.
			checked { ++sprHouseProperty_Sheet1.ColumnCount; }
			// The width is copied from the previous column, so each new property column matches
			// the one before it.
			checked { sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width; }
			// The header is the new column count less one, e.g. going from 3 to 4 columns labels
			// the new one "3".
			sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(checked(sprHouseProperty_Sheet1.ColumnCount - 1)).Label = Conversions.ToString(checked(sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(1.ToString())));
			// The header font is copied the same way, after the label is set.
			checked { sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font; }
			// Only rows up to the last non-empty row get copied cell settings.
			int loopKey = checked(sprHouseProperty_Sheet1.NonEmptyRowCount - 1);
			// loopKey is -1 on an empty sheet, so the loop is skipped and the new column keeps the
			// sheet's defaults in every row.
			for (int i = 0; i <= loopKey; i = checked(i + 1))
			{
				checked { sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Font; }
				// The cell type is copied before the formula, after the font, for each filled row.
				checked { sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].CellType; }
				checked { sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Formula; }
			}
		}

        /// <summary>
        /// Triples the control's current height and brings it in front of its siblings; the 80GGA,
        /// 80RA, EI agricultural and DTAA grids call it from Enter. A height of 120 becomes 360,
        /// and a result beyond the int range throws from the checked cast.
        /// </summary>
        private void MaximiseSpread(Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = checked((int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 3));
            sprActiveCintrol.BringToFront();
        }

    /// <summary>
    /// Halves the current height with banker's rounding: 360 gives 180, and 301 gives 150 because
    /// 150.5 rounds to the even neighbour. It does not send the control behind its siblings.
    /// </summary>
    private void MinimisedSprad(Control sprActiveCintrol)
    {
      sprActiveCintrol.Height = checked ((int) Math.Round(unchecked (Conversion.Val((object) sprActiveCintrol.Height) / 2.0)));
    }

		private void PicDSC_Click(object sender, EventArgs e)
		{
		}
        /// <summary>
        /// Builds the Word preview through WordPopulation and then resets the cursor to Default.
        /// Any exception is stored in the VB Err object, logged and reported through ClsError, and
        /// then cleared.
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
		/// Same PAN check as the acknowledgement button, then WordITRV_Preview runs with the wait
		/// cursor shown.
		/// </summary>
		private void PicPrint_Click(object sender, EventArgs e)
		{
			// The named argument TextCompare: false makes this a binary comparison with the empty
			// string.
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
		/// My.MyProject.Forms hands back the default instance of frmBusinessMasterCode, so repeated
		/// clicks show and raise that same form while it is open.
		/// </summary>
		private void btnBussMaster_Click(object sender, EventArgs e)
		{
			My.MyProject.Forms.frmBusinessMasterCode.Show();
			My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
		}

        /// <summary>
        /// Nothing is written unless the user confirms. The balance sheet is saved first, then the
        /// P&amp;L, then the detail rows for the same assessee number.
        /// </summary>
        private void btnSavePL_Click(object sender, EventArgs e)
        {
            if (MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) == DialogResult.Yes)
            {
                // One clsSaveData object serves both saves. The assessee number goes as text to
                // the BS and PL saves and as its own value to SavePL_BS_DetailsinFin.
                var objSD = new clsSaveData();
                objSD.SaveBSFirm25(Conversions.ToString(TPITRMod1.intAssesseeNo));
                objSD.SavePLFirm25(Conversions.ToString(TPITRMod1.intAssesseeNo));
                SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
            }
        }

    /// <summary>
    /// When importing, the data is saved without a confirmation or a success message. Otherwise the
    /// user must confirm before the computation's existing incomes and tax are replaced with the
    /// return data.
    /// </summary>
    private void btnSaveToComputation_Click(object sender, EventArgs e)
    {
      // blnImportITR is a module-wide flag; when it is set, the save runs with no prompt at all.
      if (TPITRMod1.blnImportITR)
      {
        new clsSaveData().SaveToDataBase("7");
      }
      else
      {
        // Any answer other than Yes returns before anything is saved.
        if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
          return;
        new clsSaveData().SaveToDataBase("7");
        int num3 = (int) Interaction.MsgBox((object) "Data Saved Successfully..", MsgBoxStyle.OkOnly);
      }
    }

		private void chkAutoCalculatrDEM_CheckedChanged(object sender, EventArgs e)
		{
			// The setting is written on every toggle, as the text True or False rather than a
			// boolean.
			bool @checked = this.chkAutoCalculatrDEM.Checked;
			if (@checked)
			{
				// The setting key is spelled AutoCalculatrDEP, unlike the checkbox name, so
				// readers of the setting must use this exact key.
				TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "True");
			}
			else
			{
				TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "False");
			}
		}

        /// <summary>
        /// Moving forward past the last cell adds one blank row, so the user can keep typing
        /// entries without an explicit insert.
        /// </summary>
        private void sprAuditReport_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // RowCount grows by one on each forward advance, whether or not the current last
                // row has data.
                sprAuditReport_Sheet1.RowCount = sprAuditReport_Sheet1.RowCount + 1;
            }
        }

    /// <summary>
    /// Records this grid in the shared TPITRMod1.activeSpread field. The other MouseDown handlers
    /// here overwrite it with their own grid, so it names whichever grid was clicked last.
    /// </summary>
    private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprBankForeign;
    }

    /// <summary>
    /// A drop-down item reads as "x|code|name". After the pick, column 0 gets the third part and
    /// column 1 gets the second part. Text without a "|" is left as it is, and text with only one
    /// "|" throws.
    /// </summary>
    private void sprBusinessActivity_ComboCloseUp(object sender, EditorNotifyEventArgs e)
    {
      // Column 0 is read before it is overwritten, so strA keeps the full item text for both
      // splits below.
      string strA = this.sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
      if (!strA.Contains("|"))
        return;
      // For example, A | 0101 | Trading gives column 0 the text Trading and column 1 the text 0101
      // after trimming.
      this.sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strA, "|", -1, CompareMethod.Binary)[2]);
      this.sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strA, "|", -1, CompareMethod.Binary)[1]);
    }

    /// <summary>
    /// Same activeSpread update as the other MouseDown handlers, for the business-activity grid.
    /// </summary>
    private void sprBusinessActivity_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprBusinessActivity;
    }

        private void sprCGDeduction54D_Advance(object sender, AdvanceEventArgs e)
        {
            // One new row per forward advance, the pattern shared by all four capital-gains
            // deduction grids.
            if (e.AdvanceNext)
            {
                sprCGDeduction54D_Sheet1.RowCount += 1;
            }
        }

        private void sprCGDeduction54D_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The box is cleared to empty text, and Val reads that as 0 on the first pass. Column
            // 4 of each filled row is then added, so rows holding 1000 and 2500 leave 1000 and
            // then 3500.
            txtTotalDeduction54D.Text = "";
            // Rows past NonEmptyRowCount are never read, and an empty grid leaves the box empty
            // rather than 0.
            var loopTo = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 4].Value));
        }

        private void sprCGDeduction54EC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54EC_Sheet1.RowCount += 1;
            }
        }

        private void sprCGDeduction54EC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Same running-sum method as 54D; an empty grid leaves the box empty.
            txtTotalDeduction54EC.Text = "";
            var loopTo = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
            // This grid's amount is read from column 3, while the other deduction grids use column
            // 4.
            for (int i = 0; i <= loopTo; i++)
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value));
        }

        private void sprCGDeduction54GA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54GA_Sheet1.RowCount += 1;
            }
        }
        /// <summary>
        /// Recomputes the 54GA total from column 4 on every cell change, so the box always reflects
        /// the grid as it stands rather than an incremental update.
        /// </summary>
        private void sprCGDeduction54GA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalDeduction54GA.Text = "";
            // Rows 0 to NonEmptyRowCount - 1 are summed. On an empty grid the loop does not run
            // and the total box stays blank rather than showing 0.
            var loopTo = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
                txtTotalDeduction54GA.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 4].Value));
        }

        private void sprCGDeduction54G_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54G_Sheet1.RowCount += 1;
            }
        }

        private void sprCGDeduction54G_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Same running sum as 54D, reading column 4.
            txtTotalDeduction54G.Text = "";
            var loopTo = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= loopTo; i++)
                txtTotalDeduction54G.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 4].Value));
        }
		/// <summary>
		/// Totals one column of the details grid into txtITRDetails; which column holds the amount
		/// depends on the schedule named by ITRDetailsTag.
		/// </summary>
		private void sprITRDetails_Change(object sender, ChangeEventArgs e)
		{
			// A tag not listed below keeps column 1.
			short Column = 1;
			// A string switch is an exact, case-sensitive match on the tag text.
			switch (ITRDetailsTag)
			{
				// These four tags, and the three BP_ tags further down, all sum column 1, the same
				// as the default.
				case "ER_Expenses":
				case "EC_CapitalExp":
				case "EC_OthInc":
				case "AI_OthInc":
					Column = 1;
					break;
				// ER_OthInc, LTCG_LandDed and STCG_LandDed each sum column 2.
				case "ER_OthInc":
					Column = 2;
					break;
				// Improvement cost uses column 3, the deemed tags use column 4, and the land tags
				// use column 5.
				case "LTCG_Improve":
					Column = 3;
					break;
				case "LTCG_DeemedInc":
				case "STCG_DeemedCG":
					Column = 4;
					break;
				case "LTCG_LandDed":
				case "STCG_LandDed":
					Column = 2;
					break;
				case "STCG_Land":
				case "LTCG_Land":
					Column = 5;
					break;
				case "BP_IncCredited":
				case "BP_Exempt":
				case "BP_Expendebited":
					Column = 1;
					break;
			}
			// The text box doubles as the running total, so it is reset to 0 first; with no filled
			// rows it stays 0.
			txtITRDetails.Text = Conversions.ToString(0);
			// A checked cast: NonEmptyRowCount above 32768 throws OverflowException, and 0 gives
			// -1, so the loop does not run.
			short loopKey = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1));
			// Only rows up to NonEmptyRowCount are added; Val turns blank or non-numeric cells
			// into 0 instead of failing.
			for (short i = 0; i <= loopKey; i = checked((short)unchecked(i + 1)))
				txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, Column].Value)));
		}

        private void sprOSOther_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // _with49 is a local alias for the sheet; the row count rises by one per forward
                // advance.
                var _with49 = sprOSOther_Sheet1;
                _with49.RowCount = _with49.RowCount + 1;
            }
        }
		
		private void sprOSOther_Enter(object sender, EventArgs e)
		{
			// These two handlers call TPITRMod1.MaximiseSpread and TPITRMod1.MinimisedSprad, not
			// the form's own methods of the same names above.
			TPITRMod1.MaximiseSpread(sprOSOther);
		}
		
		private void sprOSOther_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(sprOSOther);
		}

        private void sprOSOther_MouseDown(object sender, MouseEventArgs e)
        {
            // Same activeSpread update, naming the other-sources grid.
            TPITRMod1.activeSpread = sprOSOther;
        }

		/// <summary>
		/// Advancing past the last cell adds one row just after the non-empty rows, so the grid
		/// always offers an empty row for input.
		/// </summary>
		private void sprPTI_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// If blank rows already sit below the data, the new row is inserted in front of
				// them, not at the end of the sheet.
				sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
			}
		}

		private void sprPTI_Change(object sender, ChangeEventArgs e)
		{
			// Each change rebuilds all three totals from every filled row, starting from 0.
			this.txtSchPTIIncome.Text = Conversions.ToString(0);
			this.txtSchPTITDS.Text = Conversions.ToString(0);
			this.txtExemptPass.Text = Conversions.ToString(0);
			// Same checked short cast as the other grid totals, with the same overflow and
			// empty-sheet behaviour.
			short lastRow = checked((short)(this.sprPTI_Sheet1.NonEmptyRowCount - 1));
			short row = 0;
			while ((int)row <= (int)lastRow)
			{
				// Column 7 is recomputed as column 5 minus column 6 before it is summed, so the
				// income total always uses the fresh difference.
				this.sprPTI_Sheet1.Cells[(int)row, 7].Value = Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 5].Value) - Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 6].Value);
				// The income total adds the fresh column 7; 10000 in column 5 and 4000 in column 6
				// add 6000.
				this.txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(this.txtSchPTIIncome.Text) + Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 7].Value));
				// The TDS total sums column 8 as entered; that column is not derived from other
				// cells.
				this.txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(this.txtSchPTITDS.Text) + Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 8].Value));
				// This is an ordinal, case-sensitive comparison with three exact codes. Only rows
				// with these codes in column 3 add their net income to the exempt pass-through
				// total.
				if (Operators.CompareString(this.sprPTI_Sheet1.Cells[(int)row, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(this.sprPTI_Sheet1.Cells[(int)row, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(this.sprPTI_Sheet1.Cells[(int)row, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
				{
					// The | operator evaluates all three comparisons for every row. A Sec23FBB row
					// with net 6000 adds 6000 here as well as to the income total.
					this.txtExemptPass.Text = Conversions.ToString(Conversion.Val(this.txtExemptPass.Text) + Conversion.Val(this.sprPTI_Sheet1.Cells[(int)row, 7].Value));
				}
				checked
				{
					row += 1;
				}
			}
		}

		private void sprPTI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprPTI;
		}
		private void sprSchICDS_Change(object sender, ChangeEventArgs e)
		{
			// The totals are reset to 0 before summing so that repeated Change events do not add
			// onto earlier totals.
			this.txtSchICDSTotalNegative.Text = Conversions.ToString(0);
			this.txtSchICDSTotal.Text = Conversions.ToString(0);
			// NonEmptyRowCount is cast to short in a checked context, so a sheet of more than
			// 32768 non-empty rows throws OverflowException. With an empty sheet, lastRow is -1
			// and the loop does not run.
			short lastRow = checked((short)(this.sprSchICDS_Sheet1.NonEmptyRowCount - 1));
			short row = 0;
			while ((int)row <= (int)lastRow)
			{
				// Column 3 is overwritten with column 1 minus column 2 on every change, so
				// anything typed there is lost. Example: 800 and 300 give 500.
				this.sprSchICDS_Sheet1.Cells[(int)row, 3].Value = Conversion.Val(this.sprSchICDS_Sheet1.Cells[(int)row, 1].Value) - Conversion.Val(this.sprSchICDS_Sheet1.Cells[(int)row, 2].Value);
				// The total adds column 1 and the negative total adds column 2; the derived column
				// 3 is written but not summed. Rows (800, 300) and (200, 500) give 1000 and 800.
				this.txtSchICDSTotal.Text = Conversions.ToString(Conversion.Val(this.txtSchICDSTotal.Text) + Conversion.Val(this.sprSchICDS_Sheet1.Cells[(int)row, 1].Value));
				this.txtSchICDSTotalNegative.Text = Conversions.ToString(Conversion.Val(this.txtSchICDSTotalNegative.Text) + Conversion.Val(this.sprSchICDS_Sheet1.Cells[(int)row, 2].Value));
				checked
				{
					row += 1;
				}
			}
			// The totals are pushed through Val again so that text such as an empty string lands
			// in the other-income sheet as 0.
			this.sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(this.txtSchICDSTotal.Text));
			// Row 2 of column 4 in sprOI_Sheet1 gets the positive total and row 3 the negative
			// one.
			this.sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(this.txtSchICDSTotalNegative.Text));
		}

    private void sprTDS16A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        // Calculate TDS for other PAN holders
        if (sprTDS16A_Sheet1.Cells[e.Row, 0].Text.CompareTo("O - Other PAN") == 0)
        {
            // For "O - Other PAN" rows column 5 is left out of the balance; every other row uses
            // columns 5 plus 6 minus 9.
            sprTDS16A_Sheet1.Cells[e.Row, 15].Value = (Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) -
                                                      Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
            // Ends the handler so the general formula below does not overwrite the Other PAN
            // result. CompareTo is a culture-aware comparison of the row's type text.
            return;
        }
        // General case: 1000 in column 5, 500 in column 6 and 200 in column 9 give 1300. The same
        // row marked O - Other PAN gives 300.
        sprTDS16A_Sheet1.Cells[e.Row, 15].Value = (Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 5].Value) +
                                                  Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) -
                                                  Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value));
    }

        private void sprTDS16A_Enter(object sender, EventArgs e)
        {
            // Uses the module-level resize helpers, as the other-sources grid does.
            TPITRMod1.MaximiseSpread(sprTDS16A);
        }

        private void sprTDS16A_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS16A);
        }

    private void sprTDS26QB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        // Calculate TDS for other PAN holders
        if (sprTDS26QB_Sheet1.Cells[e.Row, 0].Text.CompareTo("O - Other PAN") == 0)
        {
            // For an "O - Other PAN" row the balance is column 7 minus column 10 and leaves out
            // column 6; the return stops the general formula below from overwriting it.
            sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = (Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) -
                                                       Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
            return;
        }
        // 2000 in column 6, 300 in column 7 and 100 in column 10 give 2200. For an Other PAN row,
        // only 300 - 100 = 200 is stored.
        sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = (Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) +
                                                   Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) -
                                                   Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value));
    }

        private void sprTDS26QB_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS26QB);
        }

        private void sprTDS26QB_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS26QB);
        }

    private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
    {
      // Rebuilt from all five 56(2)(x) boxes on each call, so the total does not depend on which
      // box changed; Val counts blank boxes as 0.
      this.txtTot562x.Text = Conversions.ToString(Conversion.Val(this.txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(this.txtimmovpropwithoutcons562x.Text) + Conversion.Val(this.txtimmovpropinadeqcons562x.Text) + Conversion.Val(this.txtanyotherpropwithoutcons562x.Text) + Conversion.Val(this.txtanyotherpropinadeqcons562x.Text));
    }

    private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
    {
      // Interest income is savings plus term deposit, tax refund, other interest and pass-through
      // income. For example, 1200 + 5000 + 0 + 300 + 0 gives 6500.
      this.txtInterestIncome.Text = Conversions.ToString(Conversion.Val(this.txtOSbnksaving.Text) + Conversion.Val(this.txtOSTermDeposit.Text) + Conversion.Val(this.txtOSTaxRefund.Text) + Conversion.Val(this.txtOSotherinterest.Text) + Conversion.Val(this.txtOSPassInc.Text));
    }

		private void txtTotalDeduction54B_TextChanged(object sender, EventArgs e)
		{
			// The total is rebuilt from the 54D, 54G, 54GA and 54EC fields only; the 54B field
			// that fires this handler is not part of the sum.
			this.txtTotalDeductClaim.Text = Conversions.ToString(Conversion.Val(this.txtTotalDeduction54D.Text) + Conversion.Val(this.txtTotalDeduction54G.Text) + Conversion.Val(this.txtTotalDeduction54GA.Text) + Conversion.Val(this.txtTotalDeduction54EC.Text));
		}


		/// <summary>
		/// Label174 through lbl44AESal, apart from btnITRDetails, are plain synchronized stores
		/// with no handlers.
		/// </summary>
		internal virtual Label Label174
		{
			get
			{
				return this._Label174;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label174 = value;
			}
		}

		internal virtual Label Label186
		{
			get
			{
				return this._Label186;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label186 = value;
			}
		}

		internal virtual Label Label187
		{
			get
			{
				return this._Label187;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label187 = value;
			}
		}

		internal virtual Label Label188
		{
			get
			{
				return this._Label188;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label188 = value;
			}
		}

		internal virtual Label Label189
		{
			get
			{
				return this._Label189;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label189 = value;
			}
		}

		internal virtual Label Label193
		{
			get
			{
				return this._Label193;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label193 = value;
			}
		}

        internal virtual Label Label194
        {
            get
            {
                return this._Label194;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label194 = value;
            }
        }

		internal virtual Label Label269
		{
			get
			{
				return this._Label269;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label269 = value;
			}
		}

        internal virtual Label Label359
        {
            get
            {
                return this._Label359;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label359 = value;
            }
        }

        internal virtual Label Label360
        {
            get
            {
                return this._Label360;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label360 = value;
            }
        }

        internal virtual Label Label361
        {
            get
            {
                return this._Label361;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label361 = value;
            }
        }

        internal virtual Label Label438
        {
            get
            {
                return this._Label438;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label438 = value;
            }
        }

        internal virtual Label Label439
        {
            get
            {
                return this._Label439;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._Label439 = value;
            }
        }

        /// <summary>
        /// Click is moved to each new button, and btnITRDetails_Click is the only handler wired.
        /// </summary>
        internal virtual Button btnITRDetails
        {
            get
            {
                return this._btnITRDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.btnITRDetails_Click);
                // button1 holds the old button for removal and is then reloaded with the new one,
                // the same two-phase pattern as the grid setters.
                var button1 = this._btnITRDetails;
                if (button1 != null)
                {
                    button1.Click -= EventHandler;
                }

                this._btnITRDetails = value;
                button1 = this._btnITRDetails;
                if (button1 != null)
                {
                    button1.Click += EventHandler;
                }
            }
        }

        internal virtual GroupBox grbITRDetails
        {
            get
            {
                return this._grbITRDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._grbITRDetails = value;
            }
        }

        internal virtual Label lbl44AESal
        {
            get
            {
                return this._lbl44AESal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._lbl44AESal = value;
            }
        }

		/// <summary>
		/// Same wiring pattern as spr80RA, with the six events subscribed in a different order. The
		/// order has no effect on which handlers run.
		/// </summary>
		internal virtual FpSpread spr80GGA
		{
			get
			{
				return this._spr80GGA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = this.spr80GGA_Advance;
				ChangeEventHandler value3 = this.spr80GGA_Change;
				EditorNotifyEventHandler value4 = this.spr80GGA_EditChange;
				MouseEventHandler value5 = this.spr80GGA_MouseDown;
				EventHandler value6 = this.spr80GGA_Enter;
				EventHandler value7 = this.spr80GGA_Leave;
				FpSpread fpSpread = this._spr80GGA;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					fpSpread.EditChange -= value4;
					((Control)fpSpread).MouseDown -= value5;
					((Control)fpSpread).Enter -= value6;
					((Control)fpSpread).Leave -= value7;
				}
				this._spr80GGA = value;
				fpSpread = this._spr80GGA;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					fpSpread.EditChange += value4;
					((Control)fpSpread).MouseDown += value5;
					((Control)fpSpread).Enter += value6;
					((Control)fpSpread).Leave += value7;
				}
			}
		}

		internal virtual SheetView spr80GGA_Sheet1
		{
			get
			{
				return this._spr80GGA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._spr80GGA_Sheet1 = value;
			}
		}

		/// <summary>
		/// Edits, cell advance, value changes, focus and mouse clicks on this grid each get their
		/// own handler. All six are detached from the old grid before any is attached to the new
		/// one.
		/// </summary>
		internal virtual FpSpread spr80RA
		{
			get
			{
				return this._spr80RA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler value2 = this.spr80RA_EditChange;
				AdvanceEventHandler value3 = this.spr80RA_Advance;
				ChangeEventHandler value4 = this.spr80RA_Change;
				EventHandler value5 = this.spr80RA_Leave;
				EventHandler value6 = this.spr80RA_Enter;
				MouseEventHandler value7 = this.spr80RA_MouseDown;
				FpSpread fpSpread = this._spr80RA;
				if (fpSpread != null)
				{
					fpSpread.EditChange -= value2;
					fpSpread.Advance -= value3;
					fpSpread.Change -= value4;
					((Control)fpSpread).Leave -= value5;
					((Control)fpSpread).Enter -= value6;
					((Control)fpSpread).MouseDown -= value7;
				}
				this._spr80RA = value;
				fpSpread = this._spr80RA;
				if (fpSpread != null)
				{
					fpSpread.EditChange += value2;
					fpSpread.Advance += value3;
					fpSpread.Change += value4;
					((Control)fpSpread).Leave += value5;
					((Control)fpSpread).Enter += value6;
					((Control)fpSpread).MouseDown += value7;
				}
			}
		}

		/// <summary>
		/// The sheet holds no handlers here; grid events are wired on the FpSpread itself.
		/// </summary>
		internal virtual SheetView spr80RA_Sheet1
		{
			get
			{
				return this._spr80RA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._spr80RA_Sheet1 = value;
			}
		}

		/// <summary>
		/// Only focus and mouse events are wired on this grid. It has no Change or Advance handler,
		/// so editing a cell does not by itself start a recalculation.
		/// </summary>
		internal virtual FpSpread sprEIagri
		{
			get
			{
				return this._sprEIagri;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.sprEIagri_Leave;
				EventHandler value3 = this.sprEIagri_Enter;
				MouseEventHandler value4 = this.sprEIagri_MouseDown;
				FpSpread fpSpread = this._sprEIagri;
				if (fpSpread != null)
				{
					((Control)fpSpread).Leave -= value2;
					((Control)fpSpread).Enter -= value3;
					((Control)fpSpread).MouseDown -= value4;
				}
				this._sprEIagri = value;
				fpSpread = this._sprEIagri;
				if (fpSpread != null)
				{
					((Control)fpSpread).Leave += value2;
					((Control)fpSpread).Enter += value3;
					((Control)fpSpread).MouseDown += value4;
				}
			}
		}

		internal virtual SheetView sprEIagri_Sheet1
		{
			get
			{
				return this._sprEIagri_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprEIagri_Sheet1 = value;
			}
		}

		/// <summary>
		/// This grid listens for ComboCloseUp rather than EditChange, so choosing from a dropdown
		/// cell is handled when the list closes.
		/// </summary>
		internal virtual FpSpread sprEmtDTAA
		{
			get
			{
				return this._sprEmtDTAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = this.sprEmtDTAA_Change;
				EditorNotifyEventHandler value3 = this.sprEmtDTAA_ComboCloseUp;
				EventHandler value4 = this.sprEmtDTAA_Leave;
				EventHandler value5 = this.sprEmtDTAA_Enter;
				MouseEventHandler value6 = this.sprEmtDTAA_MouseDown;
				FpSpread fpSpread = this._sprEmtDTAA;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
					fpSpread.ComboCloseUp -= value3;
					((Control)fpSpread).Leave -= value4;
					((Control)fpSpread).Enter -= value5;
					((Control)fpSpread).MouseDown -= value6;
				}
				this._sprEmtDTAA = value;
				fpSpread = this._sprEmtDTAA;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
					fpSpread.ComboCloseUp += value3;
					((Control)fpSpread).Leave += value4;
					((Control)fpSpread).Enter += value5;
					((Control)fpSpread).MouseDown += value6;
				}
			}
		}

		internal virtual SheetView sprEmtDTAA_Sheet1
		{
			get
			{
				return this._sprEmtDTAA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprEmtDTAA_Sheet1 = value;
			}
		}

		/// <summary>
		/// Cell advance and value changes recalculate here, while focus and mouse events use their
		/// own handlers.
		/// </summary>
		internal virtual FpSpread sprOtherExemptDetails
		{
			get
			{
				return this._sprOtherExemptDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = this.sprOtherExemptDetails_Advance;
				ChangeEventHandler value3 = this.sprOtherExemptDetails_Change;
				EventHandler value4 = this.sprOtherExemptDetails_Leave;
				EventHandler value5 = this.sprOtherExemptDetails_Enter;
				MouseEventHandler value6 = this.sprOtherExemptDetails_MouseDown;
				FpSpread fpSpread = this._sprOtherExemptDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					((Control)fpSpread).Leave -= value4;
					((Control)fpSpread).Enter -= value5;
					((Control)fpSpread).MouseDown -= value6;
				}
				this._sprOtherExemptDetails = value;
				fpSpread = this._sprOtherExemptDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					((Control)fpSpread).Leave += value4;
					((Control)fpSpread).Enter += value5;
					((Control)fpSpread).MouseDown += value6;
				}
			}
		}
        internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1
        {
            get
            {
                return this._sprOtherExemptDetails_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._sprOtherExemptDetails_Sheet1 = value;
            }
        }

		/// <summary>
		/// The 80GGA summary boxes store only their controls, so none of them recalculates on edit
		/// through these setters.
		/// </summary>
		internal virtual TextBox txt80GGACash
		{
			get
			{
				return this._txt80GGACash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80GGACash = value;
			}
		}

		internal virtual TextBox txt80GGADonation
		{
			get
			{
				return this._txt80GGADonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80GGADonation = value;
			}
		}

		internal virtual TextBox txt80GGAEligibleDon
		{
			get
			{
				return this._txt80GGAEligibleDon;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80GGAEligibleDon = value;
			}
		}

		internal virtual TextBox txt80GGAOthMode
		{
			get
			{
				return this._txt80GGAOthMode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80GGAOthMode = value;
			}
		}

		internal virtual TextBox txt80RACash
		{
			get
			{
				return this._txt80RACash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80RACash = value;
			}
		}

		internal virtual TextBox txt80RADonation
		{
			get
			{
				return this._txt80RADonation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80RADonation = value;
			}
		}

		internal virtual TextBox txt80RAEligibleDon
		{
			get
			{
				return this._txt80RAEligibleDon;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80RAEligibleDon = value;
			}
		}

		/// <summary>
		/// The 80RA summary boxes have no change handler and are written only from code paths
		/// outside this setter.
		/// </summary>
		internal virtual TextBox txt80RAOthMode
		{
			get
			{
				return this._txt80RAOthMode;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txt80RAOthMode = value;
			}
		}

		/// <summary>
		/// Wired to txtAmtDonationA_TextChanged, the handler named for the A box, so an edit in
		/// this D box runs that method.
		/// </summary>
		internal virtual TextBox txtAmtDonationD
		{
			get
			{
				return this._txtAmtDonationD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtAmtDonationA_TextChanged;
				TextBox txtAmtDonationD = this._txtAmtDonationD;
				if (txtAmtDonationD != null)
				{
					txtAmtDonationD.TextChanged -= value2;
				}
				this._txtAmtDonationD = value;
				txtAmtDonationD = this._txtAmtDonationD;
				if (txtAmtDonationD != null)
				{
					txtAmtDonationD.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// value2 and value3 refer to one method, so the handler is subscribed twice and runs twice
		/// per text change. The two removals take both subscriptions off the old box.
		/// </summary>
		internal virtual TextBox txtExemptDTAA
		{
			get
			{
				return this._txtExemptDTAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtInterestExmptIncome_TextChanged;
				EventHandler value3 = this.txtInterestExmptIncome_TextChanged;
				TextBox txtExemptDTAA = this._txtExemptDTAA;
				if (txtExemptDTAA != null)
				{
					txtExemptDTAA.TextChanged -= value2;
					txtExemptDTAA.TextChanged -= value3;
				}
				this._txtExemptDTAA = value;
				txtExemptDTAA = this._txtExemptDTAA;
				if (txtExemptDTAA != null)
				{
					txtExemptDTAA.TextChanged += value2;
					txtExemptDTAA.TextChanged += value3;
				}
			}
		}

		/// <summary>
		/// This box is wired to the exempt-interest handler, so a change here recalculates the
		/// exempt income total.
		/// </summary>
		internal virtual TextBox txtExemptPass
		{
			get
			{
				return this._txtExemptPass;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtInterestExmptIncome_TextChanged;
				TextBox txtExemptPass = this._txtExemptPass;
				if (txtExemptPass != null)
				{
					txtExemptPass.TextChanged -= value2;
				}
				this._txtExemptPass = value;
				txtExemptPass = this._txtExemptPass;
				if (txtExemptPass != null)
				{
					txtExemptPass.TextChanged += value2;
				}
			}
		}

        /// <summary>
        /// Runs txtGrossAgri_TextChanged, so editing expenditure recomputes net agricultural
        /// income.
        /// </summary>
        internal virtual TextBox txtExpenditureIncome
        {
            get
            {
                return this._txtExpenditureIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.txtGrossAgri_TextChanged);
                TextBox textBox6 = this._txtExpenditureIncome;
                if (textBox6 != null)
                {
                    textBox6.TextChanged -= EventHandler;
                }

                this._txtExpenditureIncome = value;
                textBox6 = this._txtExpenditureIncome;
                if (textBox6 != null)
                {
                    textBox6.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// The gross box runs the same handler as expenditure, unabsorbed and Rule 7 income.
        /// </summary>
        internal virtual TextBox txtGrossAgri
        {
            get
            {
                return this._txtGrossAgri;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.txtGrossAgri_TextChanged);
                var textBox1 = this._txtGrossAgri;
                if (textBox1 != null)
                {
                    textBox1.TextChanged -= EventHandler;
                }

                this._txtGrossAgri = value;
                textBox1 = this._txtGrossAgri;
                if (textBox1 != null)
                {
                    textBox1.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// No handler; assigning text here triggers nothing.
        /// </summary>
        internal virtual TextBox txtISchEITotal
        {
            get
            {
                return this._txtISchEITotal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtISchEITotal = value;
            }
        }

        /// <summary>
        /// No handler. sprITRDetails_Change writes its running total here, once per filled row.
        /// </summary>
        internal virtual TextBox txtITRDetails
        {
            get
            {
                return this._txtITRDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtITRDetails = value;
            }
        }

        /// <summary>
        /// Own handler. The DTAA, pass-through, net agricultural and other-exempt boxes run this
        /// same method.
        /// </summary>
        internal virtual TextBox txtInterestExmptIncome
        {
            get
            {
                return this._txtInterestExmptIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.txtInterestExmptIncome_TextChanged);
                var textBox1 = this._txtInterestExmptIncome;
                if (textBox1 != null)
                {
                    textBox1.TextChanged -= EventHandler;
                }

                this._txtInterestExmptIncome = value;
                textBox1 = this._txtInterestExmptIncome;
                if (textBox1 != null)
                {
                    textBox1.TextChanged += EventHandler;
                }
            }
        }

		/// <summary>
		/// This box shares the gross agricultural income handler, so a change here recalculates the
		/// same agricultural figures.
		/// </summary>
		internal virtual TextBox txtNetAgriIncRelateToRule7
		{
			get
			{
				return this._txtNetAgriIncRelateToRule7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtGrossAgri_TextChanged;
				TextBox txtNetAgriIncRelateToRule = this._txtNetAgriIncRelateToRule7;
				if (txtNetAgriIncRelateToRule != null)
				{
					txtNetAgriIncRelateToRule.TextChanged -= value2;
				}
				this._txtNetAgriIncRelateToRule7 = value;
				txtNetAgriIncRelateToRule = this._txtNetAgriIncRelateToRule7;
				if (txtNetAgriIncRelateToRule != null)
				{
					txtNetAgriIncRelateToRule.TextChanged += value2;
				}
			}
		}

        /// <summary>
        /// Wired to the exempt-interest handler. When txtGrossAgri_TextChanged writes a new net
        /// figure here, txtInterestExmptIncome_TextChanged runs next, so agricultural edits carry
        /// on into that handler.
        /// </summary>
        internal virtual TextBox txtNetAgriIncome
        {
            get
            {
                return this._txtNetAgriIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.txtInterestExmptIncome_TextChanged);
                var textBox1 = this._txtNetAgriIncome;
                if (textBox1 != null)
                {
                    textBox1.TextChanged -= EventHandler;
                }

                this._txtNetAgriIncome = value;
                textBox1 = this._txtNetAgriIncome;
                if (textBox1 != null)
                {
                    textBox1.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Same double subscription as txtExemptDTAA: EventHandler and EventHandler2 wrap one
        /// method, so it runs twice per change, and the two removals clear both.
        /// </summary>
        internal virtual TextBox txtOtherExemptIncome
        {
            get
            {
                return this._txtOtherExemptIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.txtInterestExmptIncome_TextChanged);
                var EventHandler2 = new global::System.EventHandler(this.txtInterestExmptIncome_TextChanged);
                var textBox = this._txtOtherExemptIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= EventHandler;
                    textBox.TextChanged -= EventHandler2;
                }

                this._txtOtherExemptIncome = value;
                textBox = this._txtOtherExemptIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += EventHandler;
                    textBox.TextChanged += EventHandler2;
                }
            }
        }

        /// <summary>
        /// A plain store; no handler is attached.
        /// </summary>
        internal virtual TextBox txtSalRemrtnToPartnerFirm
        {
            get
            {
                return this._txtSalRemrtnToPartnerFirm;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                this._txtSalRemrtnToPartnerFirm = value;
            }
        }

		/// <summary>
		/// A plain store; no handler is attached.
		/// </summary>
		internal virtual TextBox txtTotalDonations
		{
			get
			{
				return this._txtTotalDonations;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalDonations = value;
			}
		}

        /// <summary>
        /// The fourth box that runs txtGrossAgri_TextChanged.
        /// </summary>
        internal virtual TextBox txtUnabsorbedAgriIncome
        {
            get
            {
                return this._txtUnabsorbedAgriIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new global::System.EventHandler(this.txtGrossAgri_TextChanged);
                var textBox1 = this._txtUnabsorbedAgriIncome;
                if (textBox1 != null)
                {
                    textBox1.TextChanged -= EventHandler;
                }

                this._txtUnabsorbedAgriIncome = value;
                textBox1 = this._txtUnabsorbedAgriIncome;
                if (textBox1 != null)
                {
                    textBox1.TextChanged += EventHandler;
                }
            }
        }


		/// <summary>
		/// Column 9 of the edited row is set to column 7 plus column 8, so 2000 and 3000 give 5000.
		/// Only the row being edited is recomputed.
		/// </summary>
		private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[e.Row, 8].Value));
		}

		/// <summary>
		/// Uses the form's own MaximiseSpread, which triples the grid's height while it has focus.
		/// </summary>
		private void spr80GGA_Enter(object sender, EventArgs e)
		{
			this.MaximiseSpread(this.spr80GGA);
		}

		/// <summary>
		/// The form's MinimisedSprad halves the height when focus leaves, rounding to even.
		/// </summary>
		private void spr80GGA_Leave(object sender, EventArgs e)
		{
			this.MinimisedSprad(this.spr80GGA);
		}

		/// <summary>
		/// Column 8 of the edited row is set to column 6 plus column 7; the other rows are
		/// untouched.
		/// </summary>
		private void spr80RA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[e.Row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[e.Row, 7].Value));
		}

		private void spr80RA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80RA);
		}

		private void spr80RA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80RA);
		}

		/// <summary>
		/// Enter and Leave on the agricultural, DTAA and 80RA grids all use the form's own resize
		/// methods.
		/// </summary>
		private void sprEIagri_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprEIagri);
		}

		private void sprEIagri_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprEIagri);
		}

		private void sprEmtDTAA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprEmtDTAA);
		}

		private void sprEmtDTAA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprEmtDTAA);
		}

		private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// One new row per forward advance, added with a checked increment.
				sprOtherExemptDetails_Sheet1.RowCount = checked(sprOtherExemptDetails_Sheet1.RowCount + 1);
			}
		}

		private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			// The box is cleared, so an empty grid leaves it empty. Column 2 of each filled row is
			// then added: rows holding 4000 and 1500 give 5500. Each write raises TextChanged, and
			// the twice-attached exempt-interest handler runs twice per write.
			txtOtherExemptIncome.Text = "";
			// A checked cast to short, as in the other grid totals; 0 filled rows give -1 and end
			// the loop at once.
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

		private void txtGrossAgri_TextChanged(object sender, EventArgs e)
		{
			// Net equals gross minus expenditure minus unabsorbed plus the Rule 7 amount: 100000 -
			// 20000 - 5000 + 3000 gives 78000. Four agricultural boxes run this handler, and the
			// write to txtNetAgriIncome then starts that box's own handler.
			txtNetAgriIncome.Text = Conversions.ToString(Conversion.Val(txtGrossAgri.Text) - Conversion.Val(txtExpenditureIncome.Text) - Conversion.Val(txtUnabsorbedAgriIncome.Text) + Conversion.Val(txtNetAgriIncRelateToRule7.Text));
		}
    }
}
