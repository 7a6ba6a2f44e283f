/*
 * Maps a salary component label to the heading it is reported under. Several allowances map to
 * their own names, transport and employer contribution items map to "Other Allowance", and any
 * unmatched label maps to "Others".
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public class clsList2019
	{
		public string SalatyItem(string strItem)
		{
			string result;

			// The comparison is binary, so matching is case-sensitive and exact. The asterisk is
			// matched as a literal character, not as a wildcard, so only the exact text "Basic*"
			// maps to "Basic Salary".
			if (Operators.CompareString(strItem, "Basic*", false) == 0)
			{
				result = "Basic Salary";
			}
			else if (Operators.CompareString(strItem, "Dearness Allowance", false) == 0)
			{
				result = "Dearness Allowance";
			}
			else if (Operators.CompareString(strItem, "Conveyance Allowance", false) == 0)
			{
				result = "Conveyance Allowance";
			}
			else if (Operators.CompareString(strItem, "House Rent Allowance", false) == 0)
			{
				result = "House Rent Allowance";
			}
			else if (Operators.CompareString(strItem, "Children Education Allowance", false) == 0)
			{
				result = "Children Education Allowance";
			}
			else if (Operators.CompareString(strItem, "Transport Allowance", false) == 0)
			{
				result = "Other Allowance";
			}
			else if (Operators.CompareString(strItem, "Employer's Contribution to Recognised PF", false) == 0
				|| Operators.CompareString(strItem, "Employer's Contribution to Pension Scheme", false) == 0
				|| Operators.CompareString(strItem, "Employer's Contribution to Statutory PF", false) == 0)
			{
				result = "Other Allowance";
			}
			else if (Operators.CompareString(strItem, "Commission", false) == 0)
			{
				result = "Fees/ commission";
			}
			else if (Operators.CompareString(strItem, "Leave Encashment", false) == 0)
			{
				result = "Leave Encashment";
			}
			else
			{
				// An empty label, or null (which CompareString treats as empty), lands here along
				// with any other unmatched text.
				result = "Others";
			}
			return result;
		}
	}
}
