/*
 * Maps short codes to display labels and fills combo cells or combo boxes with fixed choice lists
 * for a tax-return form. EmployerCategory turns an employer category code into the same
 * "Description : CODE" text that FillEmployerCategory puts into a spreadsheet column's list, so a
 * stored code can be matched to a list item. Get89ACountry turns either a two-letter code or a
 * full country name into the "XX-Name" form held in arr89ACountryList. SubResident appends
 * residential-status sub-options to a WinForms ComboBox according to the chosen main status. The
 * class keeps no state apart from the static country array.
 */
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	internal static class clsITRItems
	{
		/// <summary>
		/// Entries use the same "XX-Name" text that Get89ACountry returns, so a converted value can
		/// be found in this list.
		/// </summary>
		public static string[] arr89ACountryList = new string[] { "US-United States", "UK-United Kingdom", "CA-Canada" };

		// To Get employer category description
		public static string EmployerCategory(string strE)
		{
			string functionReturnValue = null;
			// Null is treated as an empty string, which matches no case, so null or any unlisted
			// code returns null; for example "PSU" gives "Public Sector Unit : PSU".
			switch (strE ?? "")
			{
				case "CGOV":
				{
					functionReturnValue = "Central Government : CGOV";
					break;
				}

				case "SGOV":
				{
					functionReturnValue = "State Government : SGOV";
					break;
				}

				case "PSU":
				{
					functionReturnValue = "Public Sector Unit : PSU";
					break;
				}

				case "PE":
				{
					functionReturnValue = "Pensioners - Central Government : PE";
					break;
				}

				case "PESG":
				{
					functionReturnValue = "Pensioners - State Government : PESG";
					break;
				}

				case "PEPS":
				{
					functionReturnValue = "Pensioners - Public sector undertaking : PEPS";
					break;
				}

				case "PEO":
				{
					functionReturnValue = "Pensioners - Others : PEO";
					break;
				}

				case "OTH":
				{
					functionReturnValue = "Others : OTH";
					break;
				}

				case "NA":
				{
					functionReturnValue = "Not Applicable : NA";
					break;
				}
			}

			return functionReturnValue;
		}

		// 'To Fill employer category
		public static void FillEmployerCategory(ref SheetView sprSheet, short intCol)
		{
			ComboBoxCellType oCombo = new ComboBoxCellType();
			oCombo.ListWidth = 0;
			// Editable lets the user type text that is not one of the listed items.
			oCombo.Editable = true;
			oCombo.MaxDrop = 10;
			// These texts must stay identical to the ones EmployerCategory returns, or a code
			// converted there will not match a list item.
			oCombo.Items = new string[] { "Central Government : CGOV", "State Government : SGOV", "Public Sector Unit : PSU", "Pensioners - Central Government : PE", "Pensioners - State Government : PESG", "Pensioners - Public sector undertaking : PEPS", "Pensioners - Others : PEO", "Others : OTH", "Not Applicable : NA" };
			// The cell type is set on the whole column intCol, so every row of that column gets
			// the same list.
			sprSheet.Columns[intCol].CellType = oCombo;
		}

		// To Fill 89A
		public static void Fill89A(string strSec, short i, ref SheetView Spread)
		{
			ComboBoxCellType oSec = new ComboBoxCellType();
			oSec.ListWidth = 0;
			oSec.MaxDrop = 3;
			// Not editable, so the cell accepts only the two listed choices.
			oSec.Editable = false;
			oSec.Items = new string[] { "Self with disability", "Self with severe disability" };
			// Only column 3 of row i gets the list, not the whole column.
			Spread.Cells[i, 3].CellType = oSec;
		}

		// 'To Get Values of Country For 89A
		public static string Get89ACountry(string strA)
		{
			string functionReturnValue = null;
			// Both the code and the full name are accepted; "CA" and "Canada" both give
			// "CA-Canada", while anything else, including null, gives null.
			switch (strA ?? "")
			{
				case "US":
				{
					functionReturnValue = "US-United States";
					break;
				}

				case "UK":
				{
					functionReturnValue = "UK-United Kingdom";
					break;
				}

				case "CA":
				{
					functionReturnValue = "CA-Canada";
					break;
				}

				case "United States":
				{
					functionReturnValue = "US-United States";
					break;
				}

				case "United Kingdom":
				{
					functionReturnValue = "UK-United Kingdom";
					break;
				}

				case "Canada":
				{
					functionReturnValue = "CA-Canada";
					break;
				}
			}

			return functionReturnValue;
		}

		// To Fill Sub Residential Status
		public static void SubResident(short intR, ComboBox cbo)
		{
			// Items are appended to whatever the box already holds. A value other than 0, 1 or 2
			// adds nothing. Each item starts with a number before the colon, and the numbers are
			// not in order across cases: 0 adds 1, 2, 8 and 9; 2 adds 3, 4, 6 and 7.
			switch (intR)
			{
				case 0:
				{
					// Resident
					cbo.Items.Add("1:You were in India for 182 days or more during the previous year [section 6(1)(a)]");
					cbo.Items.Add("2:You were in India for 60 days or more during the previous year, and have been in India for 365 days or more within the 4 preceding years [section (6)(1)(c)] [where Explanation 1 is not applicable]");
					cbo.Items.Add("8:You are a citizen of India,who left India, for the purpose of employment, as a member of the crew of an Indian ship and were in India for 182 days or more during the previous year and 365 days or more within the preceding 4 years [Explanation 1(a) of section (6)(1)(c)]");
					cbo.Items.Add("9:You are a citizen of India or a person of Indian origin and have come on a visit to India during the previous year and were in India for a) 182 days or more during the previous year and 365 days or more within the preceding 4 years; or b) 120 days or more during the previous year and 365 days or more within the preceding 4 years if the total income, other than income from foreign sources, exceeds Rs. 15 lakh. [Explanation 1(b) of section (6)(1)(c)]");
					break;
				}
				case 1:
				{
					cbo.Items.Add("5:You were a non-resident during the previous year");
					break;
				}
				case 2:
				{
					// This case lists the conditions cited under section 6(6).
					cbo.Items.Add("3:You have been a non-resident in India in 9 out of 10 preceding years [section 6(6)(a)]");
					cbo.Items.Add("4:You have been in India for 729 days or less during the 7 preceding years [section 6(6)(a)]");
					cbo.Items.Add("6:You are a citizen of India or person of Indian origin, who comes on a visit to India, having total income, other than the income from foreign sources, exceeding Rs. 15 lakh and have been in India for 120 days or more but less than 182 days during the previous year [section 6(6)(c)]");
					cbo.Items.Add("7:You are a citizen of India having total income, other than the income from foreign sources, exceeding Rs. 15 lakh during the previous year and not liable to tax in any other country or territory by reason of your domicile or residence or any other criteria of similar nature [section 6(6)(d) rws 6(1A)]");
					break;
				}
			}
		}
	}
}
