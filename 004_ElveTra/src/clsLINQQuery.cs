using System;
using System.Linq;
using System.Data;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public class clsLINQQuery
	{
		public clsLINQQuery()
		{
		}

		// 'CG - Exemption sum of multiple values From Data Row from single Condition
		public object CgExemption(DataTable dtExemption, short AssetNo)
		{
			var query = from drex in dtExemption.AsEnumerable()
						where Operators.ConditionalCompareObjectEqual(AssetNo, drex["AssetNo"], false)
						group drex by new { SectionDT = drex["Section"], AssetNoDT = drex["AssetNo"] } into g
						select new { g.Key.SectionDT, g.Key.AssetNoDT, ExemptAmount = g.Sum(drex => Conversions.ToInteger(drex["ExemptAmount"])) };
			return query;
		}

		// 'CG - Exemption sum of multiple values From Data Row from multiple Conditions
		public object CgExemptionAll(DataTable dtExemption, string AssetNo)
		{
			var query = from drex in dtExemption.AsEnumerable()
						where AssetNo.ToString().Contains(Conversions.ToString(drex["AssetNo"]))
						group drex by new { SectionDT = drex["Section"], AssetNoDT = drex["AssetNo"] } into g
						select new { g.Key.SectionDT, g.Key.AssetNoDT, ExemptAmount = g.Sum(drex => Conversions.ToInteger(drex["ExemptAmount"])) };
			return query;
		}
	}
}
