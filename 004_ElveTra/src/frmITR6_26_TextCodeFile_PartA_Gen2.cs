/*
 * Copies the PartA_GEN2For6 section of an already-parsed ITR6 JSON object into the form's
 * controls, turning coded values into display text along the way. Single flags go into combo
 * boxes, masked boxes and check boxes. Each repeating list (audit details, holding and subsidiary
 * companies, business reorganisations, key persons, shareholders, owners, foreign parent
 * companies, business activities) is written row by row into its own FarPoint spread sheet. Every
 * list loop reuses the form member i as its row counter and resets it to zero first, and sheets
 * grow one row at a time as rows are written. One step depends on an earlier one: the
 * account-audit check box is read only after the 92E check box has been updated.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;

namespace ElveTra
{
	public partial class frmITR6_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Reads values from ITR6.PartA_GEN2For6 and assigns nothing back to it. The 44AA,
		/// IncDclrdUs, 44AB and accountant combos are always written. Sections whose object or list
		/// is null are skipped, so those controls keep whatever they showed before the call.
		/// </summary>
		private void ImportPartA_GEN2(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
		{
			// Only the exact string "Y" counts as yes, so "N", null, an empty string or a
			// lowercase "y" all show "No". Every Yes/No mapping in this method follows the same
			// rule.
			if (ITR6.PartA_GEN2For6.LiableSec44AAflg == "Y")
			{
				cboSec44AAYesNo.Text = "Yes";
			}
			else
			{
				cboSec44AAYesNo.Text = "No";
			}

			if (ITR6.PartA_GEN2For6.IncDclrdUs == "Y")
			{
				cboIncDclrdUs.Text = "Yes";
			}
			else
			{
				cboIncDclrdUs.Text = "No";
			}

			// Three recognised values select items 0, 1 and 2 of the combo. Any other value, null
			// included, leaves the current selection untouched.
			if (ITR6.PartA_GEN2For6.TotalSalesExcOneCr == "Upto1CR")
			{
				cboTotalSalesExcOneCr.SelectedIndex = 0;
			}
			else if (ITR6.PartA_GEN2For6.TotalSalesExcOneCr == "Upto10CR")
			{
				cboTotalSalesExcOneCr.SelectedIndex = 1;
				// The two percentage combos are filled only in the "Upto10CR" case, and under the
				// other sales values they keep their earlier text. Inside this case only
				// "Upto5Per" maps to "Upto 5 Per", and everything else, null included, maps to
				// "More Than 5 Per".
				if (ITR6.PartA_GEN2For6.AgrOFAllAmtsRcvd == "Upto5Per")
				{
					cboAgrOFAllAmtsRcvd.Text = "Upto 5 Per";
				}
				else
				{
					cboAgrOFAllAmtsRcvd.Text = "More Than 5 Per";
				}

				if (ITR6.PartA_GEN2For6.AgrOFAllPayMade == "Upto5Per")
				{
					cboAgrOFAllPayMade.Text = "Upto 5 Per";
				}
				else
				{
					cboAgrOFAllPayMade.Text = "More Than 5 Per";
				}
			}
			else if (ITR6.PartA_GEN2For6.TotalSalesExcOneCr == "MoreThan10CR")
			{
				cboTotalSalesExcOneCr.SelectedIndex = 2;
			}

			if (ITR6.PartA_GEN2For6.LiableSec44ABflg == "Y")
			{
				cboSec44ABabYesNo.Text = "Yes";
			}
			else
			{
				cboSec44ABabYesNo.Text = "No";
			}

			if (ITR6.PartA_GEN2For6.AuditedByAccountantFlg == "Y")
			{
				cboAccountant.Text = "Yes";
			}
			else
			{
				cboAccountant.Text = "No";
			}

			// When AuditInfo is null, the furnishing date, auditor name, auditor PAN and
			// acknowledgement boxes all keep their previous contents.
			if (!Information.IsNothing(ITR6.PartA_GEN2For6.AuditInfo))
			{
				// IsDate guards the conversion, so text that cannot be read as a date leaves the
				// mask untouched instead of reaching ToDate. An accepted value is shown as
				// two-digit day, two-digit month and four-digit year, separated by slashes.
				if (Information.IsDate(ITR6.PartA_GEN2For6.AuditInfo.AuditReportFurnishDate))
				{
					mskFurnishingDate.Text = Conversions.ToDate(ITR6.PartA_GEN2For6.AuditInfo.AuditReportFurnishDate).ToString("dd/MM/yyyy");
				}

				txtAuditorNameProprietorshipFirm.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmName;
				mskAuditorPAN.Text = ITR6.PartA_GEN2For6.AuditInfo.AudFrmPAN;
				// AckNum44AB passes through Conversions.ToString, so a numeric acknowledgement
				// number arrives in the box as its text form.
				txtAuditReportAckNo.Text = Conversions.ToString(ITR6.PartA_GEN2For6.AuditInfo.AckNum44AB);
			}

			// The check box is changed only when the flag is present. A null flag leaves chk92E in
			// its previous state, and that state decides the account-audit step further down.
			if (!Information.IsNothing(ITR6.PartA_GEN2For6.LiableSec92Eflg))
			{
				chk92E.Checked = ITR6.PartA_GEN2For6.LiableSec92Eflg == "Y";
			}

			if (!Information.IsNothing(ITR6.PartA_GEN2For6.AuditDetails92E))
			{
				// Unlike the other dates in this method, this one is tested only for being
				// non-empty, not with IsDate. It is also formatted with dashes (dd-MM-yyyy) rather
				// than slashes.
				if (!string.IsNullOrEmpty(ITR6.PartA_GEN2For6.AuditDetails92E.DateOfAudit))
				{
					msk92E.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_GEN2For6.AuditDetails92E.DateOfAudit), "dd-MM-yyyy");
				}

				txt92EAckNo.Text = Conversions.ToString(ITR6.PartA_GEN2For6.AuditDetails92E.AckNum92E);
			}

			// This has to run after the 92E flag has been applied. AccountAuditFlag is read only
			// while chk92E is checked; when it is not, chkAccountAuditFlag keeps its previous
			// state.
			if (chk92E.Checked)
			{
				chkAccountAuditFlag.Checked = ITR6.PartA_GEN2For6.AccountAuditFlag == "Y";
			}


			// i is a member of the form rather than a local, so each loop below resets it before
			// use. When the method returns, it holds the number of rows written by the last list
			// loop that ran.
			i = 0;
			if (!Information.IsNothing(ITR6.PartA_GEN2For6.AuditDetails))
			{
				foreach (PartA_GEN2For6JSon.AuditDetailsJSon AuditDetail in ITR6.PartA_GEN2For6.AuditDetails)
				{
					// Growth rule shared by every list sheet here: a row is added as soon as i
					// reaches the last row index, so after row i is written the sheet always has
					// at least one more row below it. For example, with RowCount 3, rows 0 and 1
					// fit as they are, and writing i = 2 first raises RowCount to 4.
					if (i >= sprAuditSec_Sheet1.RowCount - 1)
					{
						FarPoint.Win.Spread.SheetView argsheet = sprAuditSec_Sheet1;
						// The checked context makes an overflowing row count throw
						// OverflowException instead of wrapping to a negative number.
						argsheet.RowCount = checked(argsheet.RowCount + 1);
					}

					sprAuditSec_Sheet1.Cells[i, 0].Text = AuditDetail.AuditedSection;
					sprAuditSec_Sheet1.Cells[i, 1].Text = AuditDetail.AnyOtherSection;
					// The audit flag cell becomes "Yes" only for "Y". Column 3 is written only
					// when IsDate accepts the date; otherwise it keeps any earlier text.
					sprAuditSec_Sheet1.Cells[i, 2].Text = AuditDetail.AuditFlag == "Y" ? "Yes" : "No";
					if (Information.IsDate(AuditDetail.DateOfAudit))
					{
						sprAuditSec_Sheet1.Cells[i, 3].Text = Conversions.ToDate(AuditDetail.DateOfAudit).ToString("dd/MM/yyyy");
					}

					// The acknowledgement number is assigned to Value rather than Text, so the
					// cell receives the object itself instead of a string.
					sprAuditSec_Sheet1.Cells[i, 4].Value = AuditDetail.AckNumOth;
					i = checked(i + 1);
				}
			}

			// Audit report rows follow the same pattern, except that the act goes into Value in
			// column 0 and the free-text other act into column 4.
			i = 0;
			if (!Information.IsNothing(ITR6.PartA_GEN2For6.AuditReportDetails))
			{
				foreach (PartA_GEN2For6JSon.AuditReportDetailsJSon AuditReportDetail in ITR6.PartA_GEN2For6.AuditReportDetails)
				{
					if (i >= sprAuditReport_Sheet1.RowCount - 1)
					{
						FarPoint.Win.Spread.SheetView argsheet2 = sprAuditReport_Sheet1;
						argsheet2.RowCount = checked(argsheet2.RowCount + 1);
					}

					sprAuditReport_Sheet1.Cells[i, 0].Value = AuditReportDetail.AuditReportAct;
					sprAuditReport_Sheet1.Cells[i, 1].Text = AuditReportDetail.AuditReportSection;
					sprAuditReport_Sheet1.Cells[i, 2].Text = AuditReportDetail.OtherITActFlag == "Y" ? "Yes" : "No";
					if (Information.IsDate(AuditReportDetail.AuditReportDate))
					{
						sprAuditReport_Sheet1.Cells[i, 3].Text = Conversions.ToDate(AuditReportDetail.AuditReportDate).ToString("dd/MM/yyyy");
					}

					sprAuditReport_Sheet1.Cells[i, 4].Text = AuditReportDetail.AuditReportActOthers;
					i = checked(i + 1);
				}
			}

			// Holding status holds the nature-of-company selector and two lists, holding companies
			// and subsidiaries, each with its own sheet. When HoldingStatus is null, all three are
			// skipped.
			if (!Information.IsNothing(ITR6.PartA_GEN2For6.HoldingStatus))
			{
				if (!string.IsNullOrEmpty(ITR6.PartA_GEN2For6.HoldingStatus.NatOfCompFlg))
				{
					// The flag is a one-based number stored as text, so "1" selects item 0 and "3"
					// selects item 2. Text that is not numeric cannot pass Conversions.ToInteger,
					// which throws.
					cboHoldingStatus.SelectedIndex = checked(Conversions.ToInteger(ITR6.PartA_GEN2For6.HoldingStatus.NatOfCompFlg) - 1);
				}

				// Columns follow the sheet layout rather than the JSON order: PAN, name, address,
				// city, state, PIN, share percent, country display, raw country code and ZIP
				// occupy columns 0 to 9.
				i = 0;
				if (!Information.IsNothing(ITR6.PartA_GEN2For6.HoldingStatus.HoldingCompDetail))
				{
					foreach (PartA_GEN2For6JSon.HoldingstatusJson.HoldingCompDetailJSon HoldingCompDetail in ITR6.PartA_GEN2For6.HoldingStatus.HoldingCompDetail)
					{
						if (i >= sprHoldingStatus_Sheet1.RowCount - 1)
						{
							FarPoint.Win.Spread.SheetView argsheet3 = sprHoldingStatus_Sheet1;
							argsheet3.RowCount = checked(argsheet3.RowCount + 1);
						}

						sprHoldingStatus_Sheet1.Cells[i, 0].Text = HoldingCompDetail.CompDetails.CompPAN;
						sprHoldingStatus_Sheet1.Cells[i, 1].Text = HoldingCompDetail.CompDetails.CompName;
						sprHoldingStatus_Sheet1.Cells[i, 2].Text = HoldingCompDetail.CompDetails.AddressDetailWithZipCode.AddrDetail;
						sprHoldingStatus_Sheet1.Cells[i, 3].Text = HoldingCompDetail.CompDetails.AddressDetailWithZipCode.CityOrTownOrDistrict;
						// State codes are turned into display text by TPITRMod1.DecodeState before
						// being stored.
						sprHoldingStatus_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(HoldingCompDetail.CompDetails.AddressDetailWithZipCode.StateCode);
						sprHoldingStatus_Sheet1.Cells[i, 5].Text = Conversions.ToString(HoldingCompDetail.CompDetails.AddressDetailWithZipCode.PinCode);
						// Column 7 shows the name returned by GetCountryName, a hyphen and then
						// the code itself, while column 8 keeps the bare code. With name N for
						// code C, the two cells read "N-C" and "C".
						sprHoldingStatus_Sheet1.Cells[i, 7].Text =  TPITRMod1.GetCountryName( HoldingCompDetail.CompDetails.AddressDetailWithZipCode.CountryCode) + "-" + HoldingCompDetail.CompDetails.AddressDetailWithZipCode.CountryCode.ToString();
						sprHoldingStatus_Sheet1.Cells[i, 8].Text = HoldingCompDetail.CompDetails.AddressDetailWithZipCode.CountryCode;
						sprHoldingStatus_Sheet1.Cells[i, 9].Text = HoldingCompDetail.CompDetails.AddressDetailWithZipCode.ZipCode;
						// Share percent is written last but lands in column 6, between the PIN and
						// the country columns.
						sprHoldingStatus_Sheet1.Cells[i, 6].Text = Conversions.ToString(HoldingCompDetail.CompDetails.CompSharePercent);
						i = checked(i + 1);
					}
				}

				// Subsidiaries use the same ten-column layout as the holding companies. The
				// counter is reset inside this block, so it changes only when the list exists.
				if (!Information.IsNothing(ITR6.PartA_GEN2For6.HoldingStatus.SubsidiaryCompDetail))
				{
					i = 0;
					foreach (PartA_GEN2For6JSon.HoldingstatusJson.SubsidiaryCompDetailJSon SubsidiaryCompDetail in ITR6.PartA_GEN2For6.HoldingStatus.SubsidiaryCompDetail)
					{
						if (i >= sprSubsidaryStatus_Sheet1.RowCount - 1)
						{
							FarPoint.Win.Spread.SheetView argsheet4 = sprSubsidaryStatus_Sheet1;
							argsheet4.RowCount = checked(argsheet4.RowCount + 1);
						}

						// Name is written before PAN here, but they still land in columns 1 and 0,
						// matching the holding sheet.
						sprSubsidaryStatus_Sheet1.Cells[i, 1].Text = SubsidiaryCompDetail.CompDetails.CompName;
						sprSubsidaryStatus_Sheet1.Cells[i, 0].Text = SubsidiaryCompDetail.CompDetails.CompPAN;
						sprSubsidaryStatus_Sheet1.Cells[i, 2].Text = SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.AddrDetail;
						sprSubsidaryStatus_Sheet1.Cells[i, 3].Text = SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.CityOrTownOrDistrict;
						sprSubsidaryStatus_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.StateCode);
						sprSubsidaryStatus_Sheet1.Cells[i, 5].Text = Conversions.ToString(SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.PinCode);
						sprSubsidaryStatus_Sheet1.Cells[i,7].Text = TPITRMod1.GetCountryName(SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.CountryCode) + "-" + SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.CountryCode.ToString();
						sprSubsidaryStatus_Sheet1.Cells[i, 8].Text = SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.CountryCode;
						sprSubsidaryStatus_Sheet1.Cells[i, 9].Text = SubsidiaryCompDetail.CompDetails.AddressDetailWithZipCode.ZipCode;
						sprSubsidaryStatus_Sheet1.Cells[i, 6].Text = Conversions.ToString(SubsidiaryCompDetail.CompDetails.CompSharePercent);
						i = checked(i + 1);
					}
				}
			}

			// Reorganisation rows hold, in columns 0 to 10: the type, PAN, company name, address,
			// city, state, PIN, country display, raw country code, ZIP and date.
			i = 0;
			if (!Information.IsNothing(ITR6.PartA_GEN2For6.BusOrganisation))
			{
				string val = null;
				foreach (PartA_GEN2For6JSon.BusOrganisationJSon BusOrganisation in ITR6.PartA_GEN2For6.BusOrganisation)
				{
					if (i >= sprBusiness_Sheet1.RowCount - 1)
					{
						FarPoint.Win.Spread.SheetView argsheet5 = sprBusiness_Sheet1;
						argsheet5.RowCount = checked(argsheet5.RowCount + 1);
					}

					// Four upper-case codes are recognised, and each is shown in title case; for
					// example, "DEMERGED" becomes "Demerged".
					if (BusOrganisation.BusOrgType == "AMALGAMATING")
					{
						val = "Amalgamating";
					}
					else if (BusOrganisation.BusOrgType == "AMALGAMATED")
					{
						val = "Amalgamated";
					}
					else if (BusOrganisation.BusOrgType == "DEMERGED")
					{
						val = "Demerged";
					}
					else if (BusOrganisation.BusOrgType == "RESULTING")
					{
						val = "Resulting";
					}

					sprBusiness_Sheet1.Cells[i, 0].Text = val;
					sprBusiness_Sheet1.Cells[i, 2].Text = BusOrganisation.CompName;
					sprBusiness_Sheet1.Cells[i, 1].Text = BusOrganisation.BusOrgPAN;
					sprBusiness_Sheet1.Cells[i, 3].Text = BusOrganisation.AddressDetailWithZipCode.AddrDetail;
					sprBusiness_Sheet1.Cells[i, 4].Text = BusOrganisation.AddressDetailWithZipCode.CityOrTownOrDistrict;
					sprBusiness_Sheet1.Cells[i, 5].Text = TPITRMod1.DecodeState(BusOrganisation.AddressDetailWithZipCode.StateCode);
					sprBusiness_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(
						BusOrganisation.AddressDetailWithZipCode.CountryCode) + "-" + BusOrganisation.AddressDetailWithZipCode.CountryCode.ToString();
					sprBusiness_Sheet1.Cells[i, 8].Text = BusOrganisation.AddressDetailWithZipCode.CountryCode;
					sprBusiness_Sheet1.Cells[i, 6].Text = Conversions.ToString(BusOrganisation.AddressDetailWithZipCode.PinCode);
					sprBusiness_Sheet1.Cells[i, 9].Text = BusOrganisation.AddressDetailWithZipCode.ZipCode;

					// The date is written only when IsDate accepts it, using the same slash format
					// as the audit sheets.
					if (Information.IsDate(BusOrganisation.DateOfBusinessOrg))
					{
						sprBusiness_Sheet1.Cells[i, 10].Text = Conversions.ToDate(BusOrganisation.DateOfBusinessOrg).ToString("dd/MM/yyyy");
					}

					i = checked(i + 1);
				}
			}

			// Key person rows hold, in columns 0 to 11: name, designation title, PAN, address,
			// city, state, PIN, director ID, country display, raw country code, ZIP and Aadhaar.
			if (!Information.IsNothing(ITR6.PartA_GEN2For6.KeyPersons))
			{
				i = 0;
				foreach (PartA_GEN2For6JSon.KeyPersonsJSon KeyPersons in ITR6.PartA_GEN2For6.KeyPersons)
				{
					if (i >= sprKeyPersons_Sheet1.RowCount - 1)
					{
						FarPoint.Win.Spread.SheetView argsheet6 = sprKeyPersons_Sheet1;
						argsheet6.RowCount = checked(argsheet6.RowCount + 1);
					}

					sprKeyPersons_Sheet1.Cells[i, 0].Text = KeyPersons.PersonName;

					// Seven short codes map to spelled-out titles; for example, "CFO" becomes
					// "Chief Financial officer". Any other code writes nothing, so column 1 keeps
					// its earlier text.
					if (KeyPersons.Designation == "MD")
					{
						sprKeyPersons_Sheet1.Cells[i, 1].Text = "Managing Director";
					}
					else if (KeyPersons.Designation == "DIR")
					{
						sprKeyPersons_Sheet1.Cells[i, 1].Text = "Director";
					}
					else if (KeyPersons.Designation == "SEC")
					{
						sprKeyPersons_Sheet1.Cells[i, 1].Text = "Secretary";
					}
					else if (KeyPersons.Designation == "CEO")
					{
						sprKeyPersons_Sheet1.Cells[i, 1].Text = "Chief Executive Officer";
					}
					else if (KeyPersons.Designation == "CFO")
					{
						sprKeyPersons_Sheet1.Cells[i, 1].Text = "Chief Financial officer";
					}
					else if (KeyPersons.Designation == "MGR")
					{
						sprKeyPersons_Sheet1.Cells[i, 1].Text = "Manager";
					}
					else if (KeyPersons.Designation == "OPO")
					{
						sprKeyPersons_Sheet1.Cells[i, 1].Text = "Any other Principal Officer";
					}

					sprKeyPersons_Sheet1.Cells[i, 3].Text = KeyPersons.AddressDetailWithZipCode.AddrDetail;
					sprKeyPersons_Sheet1.Cells[i, 4].Text = KeyPersons.AddressDetailWithZipCode.CityOrTownOrDistrict;
					sprKeyPersons_Sheet1.Cells[i, 5].Text =
						TPITRMod1.DecodeState(KeyPersons.AddressDetailWithZipCode.StateCode);
					sprKeyPersons_Sheet1.Cells[i, 8].Text = TPITRMod1.GetCountryName(KeyPersons.AddressDetailWithZipCode.CountryCode) + "-" + KeyPersons.AddressDetailWithZipCode.CountryCode.ToString();
					sprKeyPersons_Sheet1.Cells[i, 9].Text = KeyPersons.AddressDetailWithZipCode.CountryCode;
					sprKeyPersons_Sheet1.Cells[i, 6].Text = Conversions.ToString(KeyPersons.AddressDetailWithZipCode.PinCode);
					sprKeyPersons_Sheet1.Cells[i, 10].Text = KeyPersons.AddressDetailWithZipCode.ZipCode;
					sprKeyPersons_Sheet1.Cells[i, 2].Text = KeyPersons.KeyPerPAN;
					sprKeyPersons_Sheet1.Cells[i, 11].Text = KeyPersons.KeyPersnAadhaar;
					sprKeyPersons_Sheet1.Cells[i, 7].Text = KeyPersons.DirectorIdNo;
					i = checked(i + 1);
				}
			}

			// The shareholder and ownership sheets share one layout, columns 0 to 10: name, PAN,
			// address, city, state, PIN, percentage, country display, raw country code, ZIP and
			// Aadhaar.
			if (!Information.IsNothing(ITR6.PartA_GEN2For6.ShareHolderInfo))
			{
				i = 0;
				foreach (PartA_GEN2For6JSon.ShareHolderInfoJSon ShareHolderInfo in ITR6.PartA_GEN2For6.ShareHolderInfo)
				{
					if (i >= sprShareHolder_Sheet1.RowCount - 1)
					{
						FarPoint.Win.Spread.SheetView argsheet7 = sprShareHolder_Sheet1;
						argsheet7.RowCount = checked(argsheet7.RowCount + 1);
					}

					sprShareHolder_Sheet1.Cells[i, 0].Text = ShareHolderInfo.ShareHolderInfoName;
					sprShareHolder_Sheet1.Cells[i, 1].Text = ShareHolderInfo.ShareHolderPAN;
					sprShareHolder_Sheet1.Cells[i, 10].Text = ShareHolderInfo.ShareHolderAadhaar;
					sprShareHolder_Sheet1.Cells[i, 2].Text = ShareHolderInfo.AddressDetailWithZipCode.AddrDetail;
					sprShareHolder_Sheet1.Cells[i, 3].Text = ShareHolderInfo.AddressDetailWithZipCode.CityOrTownOrDistrict;
					sprShareHolder_Sheet1.Cells[i, 4].Text =
						TPITRMod1.DecodeState(ShareHolderInfo.AddressDetailWithZipCode.StateCode);
					sprShareHolder_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(ShareHolderInfo.AddressDetailWithZipCode.CountryCode) + "-" + ShareHolderInfo.AddressDetailWithZipCode.CountryCode.ToString();
					sprShareHolder_Sheet1.Cells[i, 8].Text = ShareHolderInfo.AddressDetailWithZipCode.CountryCode;
					sprShareHolder_Sheet1.Cells[i, 5].Text = Conversions.ToString(ShareHolderInfo.AddressDetailWithZipCode.PinCode);
					sprShareHolder_Sheet1.Cells[i, 9].Text = ShareHolderInfo.AddressDetailWithZipCode.ZipCode;
					// Conversion.Val reads the leading number from the text and gives 0 when there
					// is none. So "12.5" becomes the number 12.5, text with no leading digits
					// becomes 0, and the number is then turned back into text for the cell.
					sprShareHolder_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(ShareHolderInfo.PercentageOfShare));
					
					i = checked(i + 1);
				}
			}

			if (!Information.IsNothing(ITR6.PartA_GEN2For6.OwnershipInfo))
			{
				i = 0;
				foreach (PartA_GEN2For6JSon.OwnershipInfoJSon OwnershipInfo in ITR6.PartA_GEN2For6.OwnershipInfo)
				{
					if (i >= sprOwnership_Sheet1.RowCount - 1)
					{
						FarPoint.Win.Spread.SheetView argsheet8 = sprOwnership_Sheet1;
						argsheet8.RowCount = checked(argsheet8.RowCount + 1);
					}

					sprOwnership_Sheet1.Cells[i, 0].Text = OwnershipInfo.OwnerName;
					sprOwnership_Sheet1.Cells[i, 1].Text = OwnershipInfo.OwnerPAN;
					sprOwnership_Sheet1.Cells[i, 10].Text = OwnershipInfo.OwnerAadhaar;
					sprOwnership_Sheet1.Cells[i, 2].Text = OwnershipInfo.AddressDetailWithZipCode.AddrDetail;
					sprOwnership_Sheet1.Cells[i, 3].Text = OwnershipInfo.AddressDetailWithZipCode.CityOrTownOrDistrict;
					sprOwnership_Sheet1.Cells[i, 4].Text = TPITRMod1.DecodeState(OwnershipInfo.AddressDetailWithZipCode.StateCode);
					sprOwnership_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(OwnershipInfo.AddressDetailWithZipCode.CountryCode) + "-" + OwnershipInfo.AddressDetailWithZipCode.CountryCode.ToString();
					sprOwnership_Sheet1.Cells[i, 8].Text = OwnershipInfo.AddressDetailWithZipCode.CountryCode;
					sprOwnership_Sheet1.Cells[i, 5].Text = Conversions.ToString(OwnershipInfo.AddressDetailWithZipCode.PinCode);
					sprOwnership_Sheet1.Cells[i, 9].Text = OwnershipInfo.AddressDetailWithZipCode.ZipCode;
					// As with shareholders, only the leading numeric part of the percentage
					// survives the Val step.
					sprOwnership_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(OwnershipInfo.PercentageOfShare));
					i = checked(i + 1);
				}
			}

			// Immediate and ultimate foreign parents share a ten-column layout: name, address,
			// city, state, country display, PIN, ZIP, country-of-residence display, PAN and
			// taxpayer registration number.
			if (!Information.IsNothing(ITR6.PartA_GEN2For6.FrnCompImmediatePrntCompDtls))
			{
				i = 0;
				foreach (var FrnCompImmediatePrntCompDtl in ITR6.PartA_GEN2For6.FrnCompImmediatePrntCompDtls)
				{
					if (i >= sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount - 1)
					{
						FarPoint.Win.Spread.SheetView argsheet9 = sprFrnCompImmediatePrntCompDtls_Sheet1;
						argsheet9.RowCount = checked(argsheet9.RowCount + 1);
					}

					sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 0].Text = FrnCompImmediatePrntCompDtl.Name;
					sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 1].Text = FrnCompImmediatePrntCompDtl.AddressDetailWithZipCode.AddrDetail;
					sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 2].Text = FrnCompImmediatePrntCompDtl.AddressDetailWithZipCode.CityOrTownOrDistrict;
					sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(FrnCompImmediatePrntCompDtl.AddressDetailWithZipCode.StateCode);

					// Here the country code is checked for null before the display text is built,
					// and when it is null column 4 keeps its earlier text. Unlike the sheets
					// above, no column holds the raw code.
					if (!Information.IsNothing(FrnCompImmediatePrntCompDtl.AddressDetailWithZipCode.CountryCode))
					{
						sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 4].Text = TPITRMod1.GetCountryName(FrnCompImmediatePrntCompDtl.AddressDetailWithZipCode.CountryCode) + "-" + FrnCompImmediatePrntCompDtl.AddressDetailWithZipCode.CountryCode.ToString();
					}

					sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 5].Text = Conversions.ToString(FrnCompImmediatePrntCompDtl.AddressDetailWithZipCode.PinCode);
					sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 6].Text = FrnCompImmediatePrntCompDtl.AddressDetailWithZipCode.ZipCode;

					// Country of residence uses the same name-hyphen-code form and is written only
					// when present.
					if (!Information.IsNothing(FrnCompImmediatePrntCompDtl.CountryOfResidence))
					{
						sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(FrnCompImmediatePrntCompDtl.CountryOfResidence) + "-" + FrnCompImmediatePrntCompDtl.CountryOfResidence.ToString();
					}

					sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 8].Text = FrnCompImmediatePrntCompDtl.PAN;
					sprFrnCompImmediatePrntCompDtls_Sheet1.Cells[i, 9].Text = FrnCompImmediatePrntCompDtl.TaxpayerRegNumber;
					i = checked(i + 1);
				}
			}

			// Ultimate parents go through exactly the same steps and columns as the immediate
			// parents above, into their own sheet.
			if (!Information.IsNothing(ITR6.PartA_GEN2For6.FrnCompUltimatePrntCompDtls))
			{
				i = 0;
				foreach (var FrnCompUltimatePrntCompDtl in ITR6.PartA_GEN2For6.FrnCompUltimatePrntCompDtls)
				{
					if (i >= sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount - 1)
					{
						FarPoint.Win.Spread.SheetView argsheet10 = sprFrnCompUltimatePrntCompDtls_Sheet1;
						argsheet10.RowCount = checked(argsheet10.RowCount + 1);
					}

					sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 0].Text = FrnCompUltimatePrntCompDtl.Name;
					sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 1].Text = FrnCompUltimatePrntCompDtl.AddressDetailWithZipCode.AddrDetail;
					sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 2].Text = FrnCompUltimatePrntCompDtl.AddressDetailWithZipCode.CityOrTownOrDistrict;
					sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(FrnCompUltimatePrntCompDtl.AddressDetailWithZipCode.StateCode);

					if (!Information.IsNothing(FrnCompUltimatePrntCompDtl.AddressDetailWithZipCode.CountryCode))
					{
						sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 4].Text = TPITRMod1.GetCountryName(FrnCompUltimatePrntCompDtl.AddressDetailWithZipCode.CountryCode) + "-" + FrnCompUltimatePrntCompDtl.AddressDetailWithZipCode.CountryCode.ToString();
					}

					sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 5].Text = Conversions.ToString(FrnCompUltimatePrntCompDtl.AddressDetailWithZipCode.PinCode);
					sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 6].Text = FrnCompUltimatePrntCompDtl.AddressDetailWithZipCode.ZipCode;

					if (!Information.IsNothing(FrnCompUltimatePrntCompDtl.CountryOfResidence))
					{
						sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 7].Text = TPITRMod1.GetCountryName(FrnCompUltimatePrntCompDtl.CountryOfResidence) + "-" + FrnCompUltimatePrntCompDtl.CountryOfResidence.ToString();
					}

					sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 8].Text = FrnCompUltimatePrntCompDtl.PAN;
					sprFrnCompUltimatePrntCompDtls_Sheet1.Cells[i, 9].Text = FrnCompUltimatePrntCompDtl.TaxpayerRegNumber;
					i = checked(i + 1);
				}
			}

			// The eight nature-of-company flags fill fixed rows 0 to 7 of column 1, each showing
			// "Yes" only for "Y". This method adds no rows to this sheet, so it must already have
			// at least eight rows.
			if (!Information.IsNothing(ITR6.PartA_GEN2For6.NatureOfComp))
			{
				if (ITR6.PartA_GEN2For6.NatureOfComp.PubSectCompUs2_36AFlg == "Y")
				{
					sprNatureOFCompany_Sheet1.Cells[0, 1].Text = "Yes";
				}
				else
				{
					sprNatureOFCompany_Sheet1.Cells[0, 1].Text = "No";
				}

				if (ITR6.PartA_GEN2For6.NatureOfComp.RBICompFlg == "Y")
				{
					sprNatureOFCompany_Sheet1.Cells[1, 1].Text = "Yes";
				}
				else
				{
					sprNatureOFCompany_Sheet1.Cells[1, 1].Text = "No";
				}

				if (ITR6.PartA_GEN2For6.NatureOfComp.CompLes40PercSharGovRBIFlg == "Y")
				{
					sprNatureOFCompany_Sheet1.Cells[2, 1].Text = "Yes";
				}
				else
				{
					sprNatureOFCompany_Sheet1.Cells[2, 1].Text = "No";
				}

				if (ITR6.PartA_GEN2For6.NatureOfComp.BankCompUs5Flg == "Y")
				{
					sprNatureOFCompany_Sheet1.Cells[3, 1].Text = "Yes";
				}
				else
				{
					sprNatureOFCompany_Sheet1.Cells[3, 1].Text = "No";
				}

				if (ITR6.PartA_GEN2For6.NatureOfComp.SchedBankOfRBIActFlg == "Y")
				{
					sprNatureOFCompany_Sheet1.Cells[4, 1].Text = "Yes";
				}
				else
				{
					sprNatureOFCompany_Sheet1.Cells[4, 1].Text = "No";
				}

				if (ITR6.PartA_GEN2For6.NatureOfComp.CompWithIRDARegisterFlg == "Y")
				{
					sprNatureOFCompany_Sheet1.Cells[5, 1].Text = "Yes";
				}
				else
				{
					sprNatureOFCompany_Sheet1.Cells[5, 1].Text = "No";
				}

				if (ITR6.PartA_GEN2For6.NatureOfComp.NonBankFIICompFlg == "Y")
				{
					sprNatureOFCompany_Sheet1.Cells[6, 1].Text = "Yes";
				}
				else
				{
					sprNatureOFCompany_Sheet1.Cells[6, 1].Text = "No";
				}

				if (ITR6.PartA_GEN2For6.NatureOfComp.CompanyUnlistedFlag == "Y")
				{
					sprNatureOFCompany_Sheet1.Cells[7, 1].Text = "Yes";
				}
				else
				{
					sprNatureOFCompany_Sheet1.Cells[7, 1].Text = "No";
				}
			}

			// Business activities fill columns 0 to 2 with the code, trade name and description,
			// one row per entry, growing the sheet by the same rule as the other lists.
			if (!Information.IsNothing(ITR6.PartA_GEN2For6.NatOfBus))
			{
				i = 0;
				foreach (PartA_GEN2For6JSon.NatOfBusJson.NatureOfBusinessJson NatureOfBusiness in ITR6.PartA_GEN2For6.NatOfBus.NatureOfBusiness)
				{

					if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
					{
						FarPoint.Win.Spread.SheetView argsheet11 = sprBusinessActivity_Sheet1;
						argsheet11.RowCount = checked(argsheet11.RowCount + 1);
					}

					sprBusinessActivity_Sheet1.Cells[i, 0].Text = NatureOfBusiness.Code;
					sprBusinessActivity_Sheet1.Cells[i, 1].Text = NatureOfBusiness.TradeName1;
					sprBusinessActivity_Sheet1.Cells[i, 2].Text = NatureOfBusiness.Description;
					i = checked(i + 1);
				}
			}


		}
	}
}
