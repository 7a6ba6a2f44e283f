/*
 * Nested Newtonsoft.Json data classes that map the return's JSON: addresses, tax deducted and
 * claimed details, a deferred-tax ESOP schedule split by assessment year, and a country-coded
 * notified amount. They hold no logic beyond property mapping. The only behaviour is the
 * ShouldSerialize<Property> methods, which Newtonsoft.Json calls before writing a property, so
 * zero or empty optional values leave their key out. The ESOP schedule nests one object per year.
 * The first three year objects each declare their own event-detail classes, which hold lists of
 * dated amounts.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    using Newtonsoft.Json;
    using Newtonsoft.Json.Schema;

    public partial class ITR2U_24MainJson
    {
        public partial class ITRJson
        {
            	

        /// <summary>
        /// No ShouldSerialize methods are declared here, so this class gives no condition to drop
        /// PinCode when it is 0, unlike the two address classes below; PinCode is also long here
        /// but int in AddressDetailJson.
        /// </summary>
        public  class AddressDetail80GJson
		{
			[JsonProperty("AddrDetail")]
		public string AddrDetail{ get; set; }
			[JsonProperty("CityOrTownOrDistrict")]
		public string CityOrTownOrDistrict{ get; set; }
			[JsonProperty("StateCode")]
		public string StateCode{ get; set; }
			[JsonProperty("PinCode")]
		public long PinCode{ get; set; }
}

        public  class AddressDetailJson
		{
			[JsonProperty("AddrDetail")]
		public string AddrDetail{ get; set; }
			[JsonProperty("CityOrTownOrDistrict")]
		public string CityOrTownOrDistrict{ get; set; }
			[JsonProperty("StateCode")]
		public string StateCode{ get; set; }
			[JsonProperty("PinCode")]
		public int PinCode{ get; set; }
		/// <summary>
		/// Newtonsoft.Json finds this method by its name; PinCode 0 gives false and the "PinCode"
		/// key is left out, while 123456 gives true and is written.
		/// </summary>
		public bool ShouldSerializePinCode()
		{
		if (PinCode == 0) return false; else return true;
		}
			[JsonProperty("ZipCode")]
		public string ZipCode{ get; set; }
		/// <summary>
		/// IsNullOrEmpty does not trim, so a ZipCode of " " is still written, while null or ""
		/// drops the key.
		/// </summary>
		public bool ShouldSerializeZipCode()
		{
		if (string.IsNullOrEmpty(ZipCode)) return false; else return true;
		}
}

        /// <summary>
        /// Same shape as AddressDetailJson plus CountryCode, which has no ShouldSerialize method
        /// and so is not skipped when empty; PinCode is long here.
        /// </summary>
        public  class AddressDetailWithZipCodeJson
		{
			[JsonProperty("AddrDetail")]
		public string AddrDetail{ get; set; }
			[JsonProperty("CityOrTownOrDistrict")]
		public string CityOrTownOrDistrict{ get; set; }
			[JsonProperty("StateCode")]
		public string StateCode{ get; set; }
			[JsonProperty("CountryCode")]
		public string CountryCode{ get; set; }
			[JsonProperty("PinCode")]
		public long PinCode{ get; set; }
		public bool ShouldSerializePinCode()
		{
		if (PinCode == 0) return false; else return true;
		}
			[JsonProperty("ZipCode")]
		public string ZipCode{ get; set; }
		public bool ShouldSerializeZipCode()
		{
		if (string.IsNullOrEmpty(ZipCode)) return false; else return true;
		}
}

        /// <summary>
        /// The six long amounts have no ShouldSerialize condition and are written even when 0; only
        /// the two identity strings are conditional.
        /// </summary>
        public  class TaxDeductCreditDtlsJson
		{
			[JsonProperty("TaxDeductedOwnHands")]
		public long TaxDeductedOwnHands{ get; set; }
			[JsonProperty("TaxDeductedIncome")]
		public long TaxDeductedIncome{ get; set; }
			[JsonProperty("TaxDeductedTDS")]
		public long TaxDeductedTDS{ get; set; }
			[JsonProperty("TaxClaimedOwnHands")]
		public long TaxClaimedOwnHands{ get; set; }
			[JsonProperty("TaxClaimedIncome")]
		public long TaxClaimedIncome{ get; set; }
			[JsonProperty("TaxClaimedTDS")]
		public long TaxClaimedTDS{ get; set; }
			[JsonProperty("TaxClaimedSpouseOthPrsnPAN")]
		public string TaxClaimedSpouseOthPrsnPAN{ get; set; }
		/// <summary>
		/// Written only when non-null and non-empty, so an unset value leaves the key out rather
		/// than sending "".
		/// </summary>
		public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
		{
		if(!string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return true; else return false;
		}
			[JsonProperty("SpouseOthPrsnAadhaar")]
		public string SpouseOthPrsnAadhaar{ get; set; }
		public bool ShouldSerializeSpouseOthPrsnAadhaar()
		{
		if(!string.IsNullOrEmpty(SpouseOthPrsnAadhaar)) return true; else return false;
		}
}

        /// <summary>
        /// Each year object below declares its own nested event-detail classes with the same shape.
        /// They are distinct types, so moving event data between years needs a property-by-property
        /// copy, not an assignment.
        /// </summary>
        public  class ScheduleESOPJson
	{
			[JsonProperty("PanofStartUp")]
		public string PanofStartUp{ get; set; }
			[JsonProperty("DPIITRegNo")]
		public string DPIITRegNo{ get; set; }
			[JsonProperty("ScheduleESOP2122_Type")]
		public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type{ get; set; }

			[JsonProperty("ScheduleESOP2223_Type")]
		public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type{ get; set; }

			[JsonProperty("ScheduleESOP2324_Type")]
		public ScheduleESOP2324_TypeJson ScheduleESOP2324_Type{ get; set; }

			[JsonProperty("ScheduleESOP2425_Type")]
		public ScheduleESOP2425_TypeJson ScheduleESOP2425_Type{ get; set; }

			[JsonProperty("TotalTaxAttributedAmt")]
		public long TotalTaxAttributedAmt{ get; set; }
	

        public class ScheduleESOP2122_TypeJson
		{
			[JsonProperty("AssessmentYear")]
		public string AssessmentYear{ get; set; }
			[JsonProperty("TaxDeferredBFEarlierAY")]
		public long TaxDeferredBFEarlierAY{ get; set; }
			/// <summary>
			/// Name lookup finds the event-detail class nested just below, not the same-named
			/// classes inside the other year types.
			/// </summary>
			[JsonProperty("ScheduleESOPEventDtls")]
		public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls{ get; set; }
	

        public class ScheduleESOPEventDtlsJson
		{
			[JsonProperty("SecurityType")]
		public string SecurityType{ get; set; }
			[JsonProperty("ScheduleESOPEventDtlsType")]
		public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType{ get; set; }
			[JsonProperty("CeasedEmployee")]
		public string CeasedEmployee{ get; set; }
			[JsonProperty("DateOfCeasing")]
		public string DateOfCeasing{ get; set; }

        public class ScheduleESOPEventDtlsTypeJson
		{
			[JsonProperty("Date")]
		public string Date{ get; set; }
			[JsonProperty("TaxAttributedAmt")]
		public long TaxAttributedAmt{ get; set; }
}
}
			/// <summary>
			/// The total's JSON key carries a year suffix (21, 22, 23) that differs per year type,
			/// so shared mapping code must pick the matching property.
			/// </summary>
			[JsonProperty("TotalTaxAttributedAmt21")]
		public long TotalTaxAttributedAmt21{ get; set; }
			[JsonProperty("TaxPayableCurrentAY")]
		public long TaxPayableCurrentAY{ get; set; }
			[JsonProperty("BalanceTaxCF")]
		public long BalanceTaxCF{ get; set; }
}

        /// <summary>
        /// Same layout as the 2122 type, with its own nested event-detail classes and the
        /// "TotalTaxAttributedAmt22" key.
        /// </summary>
        public class ScheduleESOP2223_TypeJson
		{
			[JsonProperty("AssessmentYear")]
		public string AssessmentYear{ get; set; }
			[JsonProperty("TaxDeferredBFEarlierAY")]
		public long TaxDeferredBFEarlierAY{ get; set; }
			[JsonProperty("ScheduleESOPEventDtls")]
		public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls{ get; set; }
	

        public class ScheduleESOPEventDtlsJson
		{
			[JsonProperty("SecurityType")]
		public string SecurityType{ get; set; }
			[JsonProperty("ScheduleESOPEventDtlsType")]
		public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType{ get; set; }
			[JsonProperty("CeasedEmployee")]
		public string CeasedEmployee{ get; set; }
			[JsonProperty("DateOfCeasing")]
		public string DateOfCeasing{ get; set; }

        public class ScheduleESOPEventDtlsTypeJson
		{
			[JsonProperty("Date")]
		public string Date{ get; set; }
			[JsonProperty("TaxAttributedAmt")]
		public long TaxAttributedAmt{ get; set; }
}
}
			[JsonProperty("TotalTaxAttributedAmt22")]
		public long TotalTaxAttributedAmt22{ get; set; }
			[JsonProperty("TaxPayableCurrentAY")]
		public long TaxPayableCurrentAY{ get; set; }
			[JsonProperty("BalanceTaxCF")]
		public long BalanceTaxCF{ get; set; }
}

        /// <summary>
        /// Same layout again, with its own nested classes and the "TotalTaxAttributedAmt23" key.
        /// </summary>
        public class ScheduleESOP2324_TypeJson
		{
			[JsonProperty("AssessmentYear")]
		public string AssessmentYear{ get; set; }
			[JsonProperty("TaxDeferredBFEarlierAY")]
		public long TaxDeferredBFEarlierAY{ get; set; }
			[JsonProperty("ScheduleESOPEventDtls")]
		public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls{ get; set; }
	

        public class ScheduleESOPEventDtlsJson
		{
			[JsonProperty("SecurityType")]
		public string SecurityType{ get; set; }
			[JsonProperty("ScheduleESOPEventDtlsType")]
		public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType{ get; set; }
			[JsonProperty("CeasedEmployee")]
		public string CeasedEmployee{ get; set; }
			[JsonProperty("DateOfCeasing")]
		public string DateOfCeasing{ get; set; }

        public class ScheduleESOPEventDtlsTypeJson
		{
			[JsonProperty("Date")]
		public string Date{ get; set; }
			[JsonProperty("TaxAttributedAmt")]
		public long TaxAttributedAmt{ get; set; }
}
}
			[JsonProperty("TotalTaxAttributedAmt23")]
		public long TotalTaxAttributedAmt23{ get; set; }
			[JsonProperty("TaxPayableCurrentAY")]
		public long TaxPayableCurrentAY{ get; set; }
			[JsonProperty("BalanceTaxCF")]
		public long BalanceTaxCF{ get; set; }
}

        /// <summary>
        /// Unlike the three earlier year types, this one has only AssessmentYear and BalanceTaxCF,
        /// with no event details, deferred amount brought forward or payable amount.
        /// </summary>
        public class ScheduleESOP2425_TypeJson
		{
			[JsonProperty("AssessmentYear")]
		public string AssessmentYear{ get; set; }
			[JsonProperty("BalanceTaxCF")]
		public long BalanceTaxCF{ get; set; }
}
}

        /// <summary>
        /// Both properties lack ShouldSerialize methods, so they are written as-is, with
        /// NOT89AAmount written even when 0.
        /// </summary>
        public  class IncomeNotified89ATypeJson
		{
			[JsonProperty("NOT89ACountrycode")]
		public string NOT89ACountrycode{ get; set; }
			[JsonProperty("NOT89AAmount")]
		public long NOT89AAmount{ get; set; }
}
        }

       
    }

    
}
