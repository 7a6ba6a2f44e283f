// Nested classes that ITR3U_25MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR3_25MainJson (ITR3_25MainJson.cs), the nearest year that declares it.
			/// <summary>
			/// All four amounts are always written, so a filer without books still sends four 0
			/// values if none are set.
			/// </summary>
			public class NobooksofaccbsJSon
			{
				public long TotSundryDbtAmt { get; set;
				}
				public long TotSundryCrdAmt { get; set;
				}
				public long TotStkInTradAmt { get; set;
				}
				public long CashBalAmt { get; set;
				}
			}
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
        /// <summary>
        /// Root of the return file. Newtonsoft.Json writes properties in the order they are
        /// declared unless an Order is set, so moving members in these classes also moves them in
        /// the output.
        /// </summary>
        public ITRJSon ITR { get; set; }
        partial class ITRJSon
        {
            // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
            /// <summary>
            /// Schedules that have no NullValueHandling.Ignore attribute are always written, and
            /// appear as JSON null when unset. Those that have it are left out entirely when null.
            /// </summary>
            public partial class ITR3JSon
            {
                /// <summary>
                /// CreationInfo, Form_ITR3, the GEN parts, PARTA_BS, PARTA_PL, ITR3ScheduleBP,
                /// CYLA, BFLA, VIA, PartB_TI, PartB_TTI and Verification have no Ignore rule, so a
                /// null value here is written out as null.
                /// </summary>
                public CreationinfoJSon CreationInfo { get; set; }
                public Form_ITR3JSon Form_ITR3 { get; set; }
                public Parta_GEN1JSon PartA_GEN1 { get; set; }
                public Parta_GEN2JSon PartA_GEN2 { get; set; }
                public PartA_139_8AJson PartA_139_8A { get; set; }
                /// <summary>
                /// The JSON key contains a hyphen, which a C# name cannot hold, so the key is given
                /// here. Renaming the property does not change the key.
                /// </summary>
                [Newtonsoft.Json.JsonProperty("PartB-ATI")]
                public PartB_ATIJson PartB_ATI { get; set; }
                public PARTA_BSJSon PARTA_BS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ManufacturingaccountJSon ManufacturingAccount { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TradingaccountJSon TradingAccount { get; set; }
                public PARTA_PLJSon PARTA_PL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PARTA_OIJSon PARTA_OI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PARTA_QDJSon PARTA_QD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSJson ScheduleS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }
                public Itr3scheduleBPJSon ITR3ScheduleBP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDPMJSon ScheduleDPM { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDOAJSon ScheduleDOA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDEPJSon ScheduleDEP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDCGJson ScheduleDCG { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleESRJSon ScheduleESR { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCGFor23JSon ScheduleCGFor23 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule112AJSon Schedule112A { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule115ADJSon Schedule115AD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleVDAJson ScheduleVDA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleOSJSon ScheduleOS { get; set; }
                public ScheduleCYLAJSon ScheduleCYLA { get; set; }
                public ScheduleBFLAJSon ScheduleBFLA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCFLJSon ScheduleCFL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ITR3ScheduleUDJSon ITR3ScheduleUD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleICDSJSon ScheduleICDS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule10AAJSon Schedule10AA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GJSon Schedule80G { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GGAJson Schedule80GGA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GGCJson Schedule80GGC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80DDJson Schedule80DD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80UJson Schedule80U { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80DJson Schedule80D { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80RAJson Schedule80RA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_IAJSon Schedule80_IA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_IBJSon Schedule80_IB { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_ICJSon Schedule80_IC { get; set; }
                public ScheduleVIAJSon ScheduleVIA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleAMTJSon ScheduleAMT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleAMTCJSon ScheduleAMTC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSIJson ScheduleSI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSPIJSon ScheduleSPI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleIFJSon ScheduleIF { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleEIJSon ScheduleEI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTPSAJson ScheduleTPSA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTR1Json ScheduleTR1 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFAJson ScheduleFA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule5A2014Json Schedule5A2014 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleALJson ScheduleAL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleGSTJson ScheduleGST { get; set; }
                /// <summary>
                /// The hyphenated key "PartB-TI" is fixed by this attribute, in the same way as
                /// "PartB-ATI" above.
                /// </summary>
                [Newtonsoft.Json.JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                public PartB_TTIJson PartB_TTI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS1Json ScheduleTDS1 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }
                public VerificationJSon Verification { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }
            // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
            /// <summary>
            /// Every field is a string, so the date and digest are written exactly as they were
            /// set, with no formatting applied here.
            /// </summary>
            public class CreationinfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// This default is written whenever the caller leaves it unchanged. Setting it to
                /// null writes a JSON null rather than leaving the key out.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
            public class Form_ITR3JSon
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }
            // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
            public class Parta_GEN1JSon
            {
                public PersonalinfoJSon PersonalInfo { get; set; }
                public FilingstatusJSon FilingStatus { get; set; }
            }
            // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
            /// <summary>
            /// Newtonsoft.Json calls a public bool method named ShouldSerialize followed by the
            /// exact property name to decide whether to write that property. If a property is
            /// renamed without renaming its method, the property is always written.
            /// </summary>
            public class PersonalinfoJSon
            {
                public AssesseenameJSon AssesseeName { get; set; }
                public string PAN { get; set; }
                public AddressJSon Address { get; set; }
                public string DOB { get; set; }
                public string Status { get; set; }
                public string DateofBusCommencement { get; set; }
                /// <summary>
                /// An empty string is treated the same as null. Both leave the key out, so "" can
                /// never reach the file.
                /// </summary>
                public bool ShouldSerializeDateofBusCommencement()
                {
                    if (System.String.IsNullOrEmpty(this.DateofBusCommencement))
                        return false;
                    else
                        return true;
                }
                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (System.String.IsNullOrEmpty(this.AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (System.String.IsNullOrEmpty(this.AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }
            }
            // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
            /// <summary>
            /// SurNameOrOrgName has no rule, so it is always written, even when null. The first and
            /// middle names are dropped when null or empty.
            /// </summary>
            public class AssesseenameJSon
            {
                public string FirstName { get; set; }
                public bool ShouldSerializeFirstName()
                {
                    if (System.String.IsNullOrEmpty(this.FirstName))
                        return false;
                    else
                        return true;
                }
                public string MiddleName { get; set; }
                public bool ShouldSerializeMiddleName()
                {
                    if (System.String.IsNullOrEmpty(this.MiddleName))
                        return false;
                    else
                        return true;
                }
                public string SurNameOrOrgName { get; set; }
            }
            // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
            public class AddressJSon
            {
                /// <summary>
                /// The key is written only when Shared.IsValidText accepts the value. Unlike the
                /// fields below, there is no empty check beforehand, so null or "" is passed
                /// straight to IsValidText.
                /// </summary>
                public string ResidenceNo { get; set; }
                public bool ShouldSerializeResidenceNo()
                {
                    if (Shared.IsValidText(ResidenceNo))
                        return true;
                    else
                        return false;
                }
                public string ResidenceName { get; set; }
                public bool ShouldSerializeResidenceName()
                {
                    // The empty check runs first, so IsValidText is only ever called with a
                    // non-empty string. Removing it would send null or "" to IsValidText.
                    if (System.String.IsNullOrEmpty(this.ResidenceName))
                        return false;
                    else if (Shared.IsValidText(ResidenceName))
                        return true;
                    else
                        return false;
                }
                public string RoadOrStreet { get; set; }
                public bool ShouldSerializeRoadOrStreet()
                {
                    if (System.String.IsNullOrEmpty(this.RoadOrStreet))
                        return false;
                    else if (Shared.IsValidText(RoadOrStreet))
                        return true;
                    else
                        return false;
                }
                public string LocalityOrArea { get; set; }
                public bool ShouldSerializeLocalityOrArea()
                {
                    if (System.String.IsNullOrEmpty(this.LocalityOrArea))
                        return false;
                    else if (Shared.IsValidText(LocalityOrArea))
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// The city, state code and country code have no rule and are always written,
                /// including as null.
                /// </summary>
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                /// <summary>
                /// Because a long defaults to 0, zero stands for "no PIN" and is left out. A PIN of
                /// 0 can therefore never be written.
                /// </summary>
                public long PinCode { get; set; }
                public bool ShouldSerializePinCode()
                {
                    if (PinCode != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// ZipCode and PinCode are independent. Both, one or neither may be written,
                /// depending on whether each is set.
                /// </summary>
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (System.String.IsNullOrEmpty(this.ZipCode))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// When Phone is null the whole object is skipped. When it is set, STDcode and
                /// PhoneNo are always written, including a zero or a null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PhoneJSon Phone { get; set; }
                /// <summary>
                /// The primary country code and mobile number have no rule, so they are written as
                /// 0 when unset. Only the secondary pair is suppressed at zero.
                /// </summary>
                public long CountryCodeMobile { get; set; }
                public long MobileNo { get; set; }
                public long CountryCodeMobileNoSec { get; set; }
                public bool ShouldSerializeCountryCodeMobileNoSec()
                {
                    if (CountryCodeMobileNoSec != 0)
                        return true;
                    else
                        return false;
                }
                public long MobileNoSec { get; set; }
                public bool ShouldSerializeMobileNoSec()
                {
                    if (MobileNoSec != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// The primary email is always written, as null when unset. Only the secondary
                /// email is left out when null or empty.
                /// </summary>
                public string EmailAddress { get; set; }
                public string EmailAddressSec { get; set; }
                public bool ShouldSerializeEmailAddressSec()
                {
                    if (System.String.IsNullOrEmpty(this.EmailAddressSec))
                        return false;
                    else
                        return true;
                }
            }
            // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
            public class PhoneJSon
            {
                public long STDcode { get; set; }
                public string PhoneNo { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public partial class DutyTaxPayJson
            {
                public partial class ExciseCustomsVATJson
                {
                    public long CounterVailDuty { get; set; }
                    public long SplAddDuty { get; set; }
                    public long UnionExciseDuty { get; set; }
                    public long ServiceTax { get; set; }
                    public long VATorSaleTax { get; set; }
                    public long CentralGoodServiceTax { get; set; }
                    public long StateGoodServiceTax { get; set; }
                    public long IntegratedGoodServiceTax { get; set; }
                    public long UnionTerrGoodServiceTax { get; set; }
                    public long OthDutyTaxCess { get; set; }

                    public long TotExciseCustomsVAT { get; set; }

                }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.cs), the same year's other return, which declares it.
            public partial class DutyTaxPayJson
            {
                /// <summary>
                /// The short name resolves to DutyTaxPayJson.ExciseCustomsVATJson, the nested type
                /// below. It does not resolve to the trading account's type of the same name.
                /// </summary>
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set;
                }
                public partial class ExciseCustomsVATJson
                {
                    /// <summary>
                    /// CustomDuty is declared only on this nested type. The trading account's
                    /// ExciseCustomsVATJson has no such member.
                    /// </summary>
                    public long CustomDuty { get; set;
                    }
                }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class OtheroperatingrevenuedtlJSon
            {
                public string OperatingRevenueName { get; set; }
                public long OperatingRevenueAmt { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class OtherincdtlJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }

            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class PARTA_PLJSon
            {
                public CreditstoplJSon CreditsToPL { get; set; }
                public DebitstoplJSon DebitsToPL { get; set; }
                public TaxprovapprJSon TaxProvAppr { get; set; }

                /// <summary>
                /// The presumptive-income lists and blocks are dropped from the JSON only when they
                /// are null; an empty list is still written as an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44ADJSon> NatOfBus44AD { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Persumptiveinc44adJSon PersumptiveInc44AD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44ADAJSon> NatOfBus44ADA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Persumptiveinc44adaJSon PersumptiveInc44ADA { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBus44AEJSon> NatOfBus44AE { get; set; }
                /// <summary>
                /// Null is dropped, but an empty list is still written as an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<GoodsDtlsUs44AEJSon> GoodsDtlsUs44AE { get; set; }//33.0Vehicle Description of goods carriages Details
                /// <summary>
                /// These three totals have no ShouldSerialize method, so they are written even when
                /// no goods-carriage rows exist.
                /// </summary>
                public long TotalNumOfMonths { get; set; }//total owned using number months in a previous year and holding goods carriage
                /// <summary>
                /// Expected to equal the sum of PresumptiveIncome over GoodsDtlsUs44AE; nothing in
                /// this class computes or checks it, so the caller must fill it in.
                /// </summary>
                public long TotalPrsumptvIncUs44EGoods { get; set; }//sum of 'PersumptiveIncUs44AE' element in 'Goods carriage using' node. 
                public long TotalPrsumptvIncUs44E { get; set; }//34.0Total presumptive income description under section 44AE

                public NobooksofaccplJSon NoBooksOfAccPL { get; set; }


                public long TurnverFrmSpecActivity { get; set; }


                public long GrossProfit
                {
                    get; set;
                }
                /// <summary>
                /// Newtonsoft.Json calls ShouldSerializeGrossProfit by naming convention, so
                /// GrossProfit is written only when it is non-zero; a real zero cannot be told
                /// apart from a missing value in the output.
                /// </summary>
                public bool ShouldSerializeGrossProfit()
                {
                    if (GrossProfit != 0)
                        return true;
                    else
                        return false;
                }

                public long Expenditure
                { get; set; }
                /// <summary>
                /// Expenditure is left out of the JSON when it is zero, the same way as
                /// GrossProfit; TurnverFrmSpecActivity and NetIncomeFrmSpecActivity have no such
                /// method and are always written.
                /// </summary>
                public bool ShouldSerializeExpenditure()
                {
                    if (Expenditure != 0)
                        return true;
                    else
                        return false;
                }


                public long NetIncomeFrmSpecActivity { get; set; }

            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class CreditstoplJSon
            {
                public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                public OthincomeJSon OthIncome { get; set; }
                public long TotCreditsToPL { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class OthincomeJSon
            {
                public long RentInc { get; set; }
                public long Comissions { get; set; }
                public long Dividends { get; set; }
                public long InterestInc { get; set; }
                public long ProfitOnSaleFixedAsset { get; set; }
                public long ProfitOnInvChrSTT { get; set; }
                public long ProfitOnOthInv { get; set; }
                public long ProfitOnCurrFluct { get; set; }
                public long ProfitOnCnvInvntryToCapAsst { get; set; }
                public long ProfitOnAgriIncome { get; set; }
                /// <summary>
                /// Null leaves the node out; an empty list is still written as an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherIncDtlsJSon> OtherIncDtls { get; set; }
                public long LiabilityWrittenBack { get; set; }
                public long MiscOthIncome { get; set; }
                public long TotOthIncome { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class OtherIncDtlsJSon
            {
                public string NatureOfIncome { get; set; }
                public long Amount { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class DebitstoplJSon
            {
                public long Freight { get; set; }
                public long ConsumptionOfStores { get; set; }
                public long PowerFuel { get; set; }

                public long RentExpdr { get; set; }
                public long RepairsBldg { get; set; }
                public long RepairMach { get; set; }
                public EmployeecompJSon EmployeeComp { get; set; }
                public InsurancesJSon Insurances { get; set; }
                public long StaffWelfareExp { get; set; }
                public long Entertainment { get; set; }
                public long Hospitality { get; set; }
                public long Conference { get; set; }
                public long SalePromoExp { get; set; }
                public long Advertisement { get; set; }


                public CommissionexpdrdtlsJSon CommissionExpdrDtls { get; set; }
                public RoyalitydtlsJSon RoyalityDtls { get; set; }
                public ProfessionalconstdtlsJSon ProfessionalConstDtls { get; set; }


                public long HotelBoardLodge { get; set; }
                public long TravelExp { get; set; }
                public long ForeignTravelExp { get; set; }
                public long ConveyanceExp { get; set; }
                public long TelephoneExp { get; set; }
                public long GuestHouseExp { get; set; }
                public long ClubExp { get; set; }

                public long FestivalCelebExp { get; set; }
                public long Scholarship { get; set; }
                public long Gift { get; set; }
                public long Donation { get; set; }


                public RatestaxespaysJSon RatesTaxesPays { get; set; }
                public long AuditFee { get; set; }
                /// <summary>
                /// Null leaves the itemised list out, but the OtherExpenses total below it is
                /// always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                public long OtherExpenses { get; set; }
                /// <summary>
                /// The whole bad-debt block is left out when null, while ProvForBadDoubtDebt and
                /// the fields after it are always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BaddebtdtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                public long PBIDTA { get; set; }
                public InterestexpdrtdtlsJSon InterestExpdrtDtls { get; set; }

                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }


                public class OtherExpensesDtlsJson
                {
                    public string ExpenseNature { get; set; }
                    public long Amount { get; set; }
                }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class EmployeecompJSon
            {
                public long SalsWages { get; set; }
                public long Bonus { get; set; }
                public long MedExpReimb { get; set; }
                public long LeaveEncash { get; set; }
                public long LeaveTravelBenft { get; set; }
                public long ContToSuperAnnFund { get; set; }
                public long ContToPF { get; set; }
                public long ContToGratFund { get; set; }
                public long ContToOthFund { get; set; }
                public long OthEmpBenftExpdr { get; set; }
                public long TotEmployeeComp { get; set; }
                /*1.  Any payment on account of Remuneration, Royalty,Fee for technical services
                to a non resident without deduction of Tax at Source?*/
                public string AnyCompPaidToNonRes { get; set; }
                /// <summary>
                /// Null or an empty string leaves the flag out of the JSON; any other text,
                /// whatever its value, is written as it stands.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(this.AnyCompPaidToNonRes))
                        return false;
                    else
                        return true;
                }
                /*2.If yes, amount of the same*/
                public long AmtPaidToNonRes { get; set; }
                /// <summary>
                /// The amount is written only when it is non-zero, so the flag and the amount are
                /// left out independently of each other.
                /// </summary>
                public bool ShouldSerializeAmtPaidToNonRes()
                {
                    if (AmtPaidToNonRes != 0)
                        return true;
                    else
                        return false;
                }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class InsurancesJSon
            {
                public long MedInsur { get; set; }
                public long LifeInsur { get; set; }
                public long KeyManInsur { get; set; }
                public long OthInsur { get; set; }
                public long TotInsurances { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class CommissionexpdrdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class RoyalitydtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class ProfessionalconstdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class RatestaxespaysJSon
            {
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class BaddebtdtlsJSon
            {
                /// <summary>
                /// Null leaves the list out; the matching total, BadDebtAmtDtlsTotal, is always
                /// written, zero included.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                public long BadDebtAmtDtlsTotal { get; set; }
                /// <summary>
                /// Null leaves the list out; OthersPANNotAvlblDtlTotal is always written, zero
                /// included.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                public long OthersPANNotAvlblDtlTotal { get; set; }
                public long OthersAmtLt1Lakh { get; set; }
                public long BadDebt { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class BadDebtAmtDtlsJSon
            {
                public string PAN { get; set; }
                public string Aadhaar { get; set; }
                /// <summary>
                /// An Aadhaar that is null or empty is left out; PAN has no such check and is
                /// written even when null.
                /// </summary>
                public bool ShouldSerializeAadhaar()
                {
                    if (string.IsNullOrEmpty(this.Aadhaar))
                        return false;
                    else
                        return true;
                }
                public long Amount { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class OthersPANNotAvlblDtlJSon
            {
                public string Name { get; set; }
                public string FlatDoorBlockNumber { get; set; }

                public string PremisesBuildingName { get; set; }
                /// <summary>
                /// The optional address parts, the building name, the road and the zip code, are
                /// left out when null or empty; the name, flat number, area, town, state and
                /// country are always written.
                /// </summary>
                public bool ShouldSerializePremisesBuildingName()
                {
                    if (string.IsNullOrEmpty(this.PremisesBuildingName))
                        return false;
                    else
                        return true;
                }
                public string RoadStreetPostOffice { get; set; }
                public bool ShouldSerializeRoadStreetPostOffice()
                {
                    if (string.IsNullOrEmpty(this.RoadStreetPostOffice))
                        return false;
                    else
                        return true;
                }
                public string AreaLocality { get; set; }
                public string TownCityDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                /// <summary>
                /// A PinCode of 0 is treated as absent and left out, so a ZipCode can stand in its
                /// place.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (this.PinCode != 0)
                        return true;
                    else
                        return false;
                }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(this.ZipCode))
                        return false;
                    else
                        return true;
                }
                public long Amount { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class InterestexpdrtdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class TaxprovapprJSon
            {
                public long ProvForCurrTax { get; set; }
                public long ProvDefTax { get; set; }
                public long ProfitAfterTax { get; set; }
                public long BalBFPrevYr { get; set; }
                public long AmtAvlAppr { get; set; }
                public long TrfToReserves { get; set; }
                public long ProprietorAccBalTrf { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class NatOfBus44ADJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAD { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// The description is optional: null or empty leaves it out, while the business
                /// name and code are always written.
                /// </summary>
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(this.Description))
                        return false;
                    else
                        return true;
                }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class NatOfBus44ADAJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeADA { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// Same rule as in NatOfBus44ADJSon: the description is written only when it is
                /// non-empty.
                /// </summary>
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(this.Description))
                        return false;
                    else
                        return true;
                }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class NatOfBus44AEJSon
            {
                public string NameOfBusiness { get; set; }
                public string CodeAE { get; set; }
                public string Description { get; set; }
                /// <summary>
                /// Same rule as in NatOfBus44ADJSon: the description is written only when it is
                /// non-empty.
                /// </summary>
                public bool ShouldSerializeDescription()
                {
                    if (string.IsNullOrEmpty(this.Description))
                        return false;
                    else
                        return true;
                }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class GoodsDtlsUs44AEJSon
            {
                public string RegNumberGoodsCarriage { get; set; }
                public string OwnedLeasedHiredFlag { get; set; }
                public long TonnageCapacity { get; set; }
                public long HoldingPeriod { get; set; }
                public long PresumptiveIncome { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class Persumptiveinc44adJSon
            {
                public long GrsTrnOverOrReceipt { get; set; }

                public long GrsTrnOverBank { get; set; }
                /// <summary>
                /// Each breakdown by receipt mode is written only when non-zero, while
                /// GrsTrnOverOrReceipt and TotPersumptiveInc44AD are always written.
                /// </summary>
                public bool ShouldSerializeGrsTrnOverBank()
                {
                    if (this.GrsTrnOverBank != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsTotalTrnOverInCash { get; set; }
                public bool ShouldSerializeGrsTotalTrnOverInCash()
                {
                    if (this.GrsTotalTrnOverInCash != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsTrnOverAnyOthMode { get; set; }
                public bool ShouldSerializeGrsTrnOverAnyOthMode()
                {
                    if (this.GrsTrnOverAnyOthMode != 0)
                        return true;
                    else
                        return false;
                }
                public long TotPersumptiveInc44AD { get; set; }
                public long PersumptiveInc44AD6Per { get; set; }
                /// <summary>
                /// The 6 and 8 per cent parts are left out at zero, so a filer with only one kind
                /// of receipt sends just one of them.
                /// </summary>
                public bool ShouldSerializePersumptiveInc44AD6Per()
                {
                    if (this.PersumptiveInc44AD6Per != 0)
                        return true;
                    else
                        return false;
                }
                public long PersumptiveInc44AD8Per { get; set; }
                public bool ShouldSerializePersumptiveInc44AD8Per()
                {
                    if (this.PersumptiveInc44AD8Per != 0)
                        return true;
                    else
                        return false;
                }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class Persumptiveinc44adaJSon
            {
                public long GrsTrnOverBank44ADA { get; set; }
                /// <summary>
                /// Bank and cash receipts are left out when zero.
                /// </summary>
                public bool ShouldSerializeGrsTrnOverBank44ADA()
                {
                    if (this.GrsTrnOverBank44ADA != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsTotalTrnOverInCash44ADA { get; set; }
                public bool ShouldSerializeGrsTotalTrnOverInCash44ADA()
                {
                    if (this.GrsTotalTrnOverInCash44ADA != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsTrnOverAnyOthMode44ADA { get; set; }
                /// <summary>
                /// This method is matched to no property: Newtonsoft.Json pairs ShouldSerialize
                /// methods with properties by exact name, and there is no property
                /// GrsGrsTrnOverAnyOthMode44ADA, so GrsTrnOverAnyOthMode44ADA is written even when
                /// it is zero.
                /// </summary>
                public bool ShouldSerializeGrsGrsTrnOverAnyOthMode44ADA()
                {
                    if (this.GrsTrnOverAnyOthMode44ADA != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsReceipt { get; set; }
                public long TotPersumptiveInc44ADA { get; set; }
                /// <summary>
                /// Leaves TotPersumptiveInc44ADA out when it is zero; GrsReceipt, just above it,
                /// has no such method and is always written.
                /// </summary>
                public bool ShouldSerializeTotPersumptiveInc44ADA()
                {
                    if (this.TotPersumptiveInc44ADA == 0)
                        return false;
                    else
                        return true;
                }

            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
            public class NobooksofaccplJSon
            {
                public long GrossReceipt { get; set; }
                public long GrsRcptAccPayeeOrBankMode { get; set; }
                public long GrsRcptOtherMode { get; set; }
                public long GrossProfit { get; set; }
                public long Expenses { get; set; }
                public long NetProfit { get; set; }
                public long GrossReceiptPrf { get; set; }
                public long GrsRcptAccPayeeOrBankModePrf { get; set; }
                public long GrsRcptOtherModePrf { get; set; }
                public long GrossProfitPrf { get; set; }
                public long ExpensesPrf { get; set; }
                public long NetProfitPrf { get; set; }
                public long TotBusinessProfession { get; set; }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.cs), the same year's other return, which declares it.
            /// <summary>
            /// CostOfGoodsPrdcd is an independent stored field. It is not recalculated from the
            /// opening inventory and closing stock objects.
            /// </summary>
            public class ManufacturingaccountJSon
            {
                public OpeninginventoryJSon OpeningInventory { get; set;
                }
                public ClosingstockJSon ClosingStock { get; set;
                }
                public long CostOfGoodsPrdcd { get; set;
                }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.cs), the same year's other return, which declares it.
            public class OpeninginventoryJSon
            {
                public long OpngStckRawMat { get; set;
                }
                public long OpngStckWrkinPrgrs { get; set;
                }
                public long OpngInvntryTotal { get; set;
                }
                public long Purchases { get; set;
                }
                public long DirectWages { get; set;
                }
                public long DirectExpenses { get; set;
                }
                public long CarriageInward { get; set;
                }
                public long PowerAndFuel { get; set;
                }
                public long OthDirectExpenses { get; set;
                }
                public long IndirectWages { get; set;
                }
                public long FactoryRentAndRates { get; set;
                }
                public long FactoryInsurance { get; set;
                }
                public long FactoryFuelAndPower { get; set;
                }
                public long FactoryGeneralExpenses { get; set;
                }
                public long DeprctnOfFactoryMachinery { get; set;
                }
                public long TotalFactoryOverheads { get; set;
                }
                public long TotalDebtsManfctrngAcc { get; set;
                }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.cs), the same year's other return, which declares it.
            public class ClosingstockJSon
            {
                public long ClsngStckRawMaterial { get; set;
                }
                public long ClsngStckWrkInPrgrs { get; set;
                }
                public long ClsngStckTotal { get; set;
                }
            }
            // Taken from ITR3_25MainJson (ITR3_25MainJson.cs), the same year's other return, which declares it.
            public class TradingaccountJSon
            {
                public long SaleOfGoods { get; set;
                }
                public long SaleOfServices { get; set;
                }
                /// <summary>
                /// When unset, the list is written as null rather than omitted.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                public List<OtheroperatingrevenuedtlJSon> OtherOperatingRevenueDtls { get; set; }
                public long OperatingRevenueTotal { get; set;
                }
                public long SalesGrossReceiptsTotal { get; set;
                }
                public long GrossRcptFromProfession { get; set;
                }
                /// <summary>
                /// This property uses TradingaccountJSon.ExciseCustomsVATJson, declared below. It
                /// is a different type from DutyTaxPayJson.ExciseCustomsVATJson, even though the
                /// names match.
                /// </summary>
                public ExciseCustomsVATJson ExciseCustomsVAT { get; set;
                }
                public long TotRevenueFrmOperations { get; set;
                }
                public long ClsngStckOfFinishedStcks { get; set;
                }
                public long TardingAccTotCred { get; set;
                }
                public long OpngStckOfFinishedStcks { get; set;
                }
                public long Purchases { get; set;
                }
                public long DirectExpenses { get; set;
                }
                public long CarriageInward { get; set;
                }
                public long PowerAndFuel { get; set;
                }
                /// <summary>
                /// When unset, OtherIncDtls is written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Include)]
                public List<OtherincdtlJSon> OtherIncDtls { get; set; }
                public long DirectExpensesTotal { get; set;
                }
                /// <summary>
                /// DutyTaxPayJson has its own nested ExciseCustomsVATJson. Values set on
                /// ExciseCustomsVAT above do not carry over to it.
                /// </summary>
                public DutyTaxPayJson DutyTaxPay { get; set;
                }
                public long GoodsCostPrdcdFrmMA { get; set;
                }
                public long GrossProfitFrmBusProf { get; set;
                }
                public long TurnoverIntradayTrd { get; set;
                }
                public long IncomeIntradayTrd { get; set;
                }
                /// <summary>
                /// Every duty and tax figure here is always written, zeros included.
                /// TotExciseCustomsVAT is stored as supplied, not summed.
                /// </summary>
                public class ExciseCustomsVATJson
                {
                    public long UnionExciseDuty { get; set;
                    }
                    public long ServiceTax { get; set;
                    }
                    public long VATorSaleTax { get; set;
                    }
                    public long CentralGoodServiceTax { get; set;
                    }
                    public long StateGoodServiceTax { get; set;
                    }
                    public long IntegratedGoodServiceTax { get; set;
                    }
                    public long UnionTerrGoodServiceTax { get; set;
                    }
                    public long OthDutyTaxCess { get; set;
                    }
                    public long TotExciseCustomsVAT { get; set;
                    }
                }
            }
            partial class PARTA_OIJSon
            {
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }
                    public string ValFinishedGoods { get; set; }
                    public string ChngStockValMetFlg { get; set; }
                    public long EffectOnPL { get; set; }
                    public long DecProOrIncLossUs145_A { get; set; }
                }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public class NoCredToPLAmtJson
                {
                    public long Section28Items { get; set; }
                    public long ProformaCreditsDue { get; set; }
                    public long PrevYrEscalClaim { get; set; }
                    public long OthItemInc { get; set; }
                    public long CapReceipt { get; set; }
                    public long TotNoCredToPLAmt { get; set; }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
            public ITR3JSon ITR3 { get; set; }
            partial class FilingstatusJSon
            {
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// ReturnFileSec has no rule, so 0 is written when it is not set.
                /// </summary>
                public long ReturnFileSec { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public string Form10IEADate { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// Zero means the acknowledgement number is absent. For example, 0 drops the key,
                /// while 123 writes 123.
                /// </summary>
                public long Form10IEAAckNo { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// SeventhProvisio139 is always written. Its value also decides below whether
                /// clauseiv7provisio139i is written.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// The three AmtSeventhProvisio139 amounts are each dropped at 0. This happens
                /// regardless of their matching flag, so a flag of "Y" with amount 0 writes the
                /// flag without the amount.
                /// </summary>
                public long AmtSeventhProvisio139i { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public long AmtSeventhProvisio139ii { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public long AmtSeventhProvisio139iii { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// The rule here looks at SeventhProvisio139, not at this field's own value.
                /// </summary>
                public string clauseiv7provisio139i { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// A null list is left out, but an empty list is written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iTypeJson> clauseiv7provisio139iDtls { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public string NoticeNo { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public string NoticeDate { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public string ReceiptNo { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public string OrigRetFiledDate { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// ResidentialStatus has no rule and is always written.
                /// </summary>
                public string ResidentialStatus { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public string ConditionsResStatus { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// When it is null the object is skipped. When it is non-null with a null list
                /// inside, the result is {}.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public JurisdictionresprevyrJSon JurisdictionResPrevYr { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// The days-of-stay counts have no rule, so 0 is written when not set.
                /// </summary>
                public long TotalPrStayIndiaPrevYr { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public long TotalPrStayIndia4PrecYr { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public string BenefitUs115HFlg { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public string PortugeseCC5A { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// AsseseeRepFlg is always written. Its details object is dropped only when null,
                /// so a flag can appear without details and details can appear without a flag.
                /// </summary>
                public string AsseseeRepFlg { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AssesseeRepJSon AssesseeRep { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// Each flag and its details object below are suppressed independently: the flag
                /// when it is empty, and the object when it is null.
                /// </summary>
                public string CompDirectorPrvYrFlg { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public CompDirectorPrvYrJSon CompDirectorPrvYr { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public string HeldUnlistedEqShrPrYrFlg { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public HeldunlistedeqshrpryrJSon HeldUnlistedEqShrPrYr { get; set; }
                // Taken from ITR3U_24MainJson (ITR3U_24MainJson.cs), the nearest year that declares it.
                public string NriPEinIndia { get; set; }
            }
            partial class PARTA_OIJSon
            {
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public string MethodOfAcct { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public string ChangeInAcctMethFlg { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public long ProfDeviatDueAcctMeth { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public long DecProOrIncLossUs145_2 { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                /// <summary>
                /// Null leaves the stock-valuation block out; the other disallowance blocks below
                /// have no such attribute and are written as JSON null when unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public NoCredToPLAmtJson NoCredToPLAmt { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public AmtDisallUs36Json AmtDisallUs36 { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public AmtDisallUs37Json AmtDisallUs37 { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public AmtDisallUs40Json AmtDisallUs40 { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public AmtDisallUs40AJson AmtDisallUs40A { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public AmtDisallUs43BPyNowAllJson AmtDisallUs43BPyNowAll { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public AmtDisall43BJson AmtDisall43B { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public AmtExciseCustomsVATOutstandingJson AmtExciseCustomsVATOutstanding { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                /// <summary>
                /// DeemedProfUs33ABs has no ShouldSerialize method and is always written, unlike
                /// DeemedProfUs33AB and DeemedProfUs33ABA below it.
                /// </summary>
                public long DeemedProfUs33ABs { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public long DeemedProfUs33AB { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public long DeemedProfUs33ABA { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public long ProfTaxAmtUs41 { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public long PriorAmtIncCrDrPL { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public long AmountOfExpDisAllwUs14A { get; set; }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                public string ScheduleTPSAFlg { get; set; }
            }
            partial class MiscadjustJSon
            {
                // Taken from ITR3_25MainJson (ITR3_25MainJson.cs), the same year's other return, which declares it.
                public long AccumaltedLosses { get; set;
                }
                // Taken from ITR3_25MainJson (ITR3_25MainJson.cs), the same year's other return, which declares it.
                public long TotMiscAdjust { get; set;
                }
            }
            partial class ITR3JSon
            {
                // Taken from ITR3_26MainJson (ITR3_26MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80CJson Schedule80C { get; set; }
                // Taken from ITR3_26MainJson (ITR3_26MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EJson Schedule80E { get; set; }
                // Taken from ITR3_26MainJson (ITR3_26MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEJson Schedule80EE { get; set; }
                // Taken from ITR3_26MainJson (ITR3_26MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEAJson Schedule80EEA { get; set; }
                // Taken from ITR3_26MainJson (ITR3_26MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEBJson Schedule80EEB { get; set; }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        partial class ITRJSon
        {
            partial class FilingstatusJSon
            {
                // Taken from ITR5U_25MainJson (ITR5U_25MainJson.2.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                public string NA_OptOutNewTaxReg { get; set; }
                // Taken from ITR5U_25MainJson (ITR5U_25MainJson.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                /// <summary>
                /// The Ignore setting only drops null; an empty string is still written
                /// as "".
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string OptOutNewTaxRegime_Method { get; set; }
                // Taken from ITR5U_25MainJson (ITR5U_25MainJson.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                /// <summary>
                /// As above, only null is dropped; Form10IEADate_AY24_25 and
                /// Form10IEAAckNo_AY24_25 use their own empty and zero checks below.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string OptOutNewTaxRegime_Form10IEA_AY24_25 { get; set; }
                // Taken from ITR5U_25MainJson (ITR5U_25MainJson.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                public string Form10IEADate_AY24_25 { get; set; }
                // Taken from ITR5U_25MainJson (ITR5U_25MainJson.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                public long Form10IEAAckNo_AY24_25 { get; set; }
                // Taken from ITR5U_25MainJson (ITR5U_25MainJson.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                public string Yes_ContOptOutNewTaxReg { get; set; }
                // Taken from ITR5U_25MainJson (ITR5U_25MainJson.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                /// <summary>
                /// No_OptOutNewTaxReg has no ShouldSerialize method and is written as
                /// null when unset, unlike Yes_ContOptOutNewTaxReg above.
                /// </summary>
                public string No_OptOutNewTaxReg { get; set; }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR3U_25MainJson
    {
        partial class ITRJSon
        {
            partial class PARTA_OIJSon
            {
                partial class AmtDisallUs36Json
                {
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                    public long StkInsurPrem { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                    public long EmpHealthInsurPrem { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                    public long EmpBonusCommSum { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                    public long IntOnBorrCap { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                    public long ZeroCoupBondDisc { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                    public long RecogPFContribAmt { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                    public long AppSuperAnnFundAmt { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                    public long PensionSchemeSec80CCD { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                    public long AppGratFundAmt { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                    public long OthFundAmt { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                    public long EmpContributionCredits { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                    public long BadDebtDoubtAmt { get; set; }
                    // Taken from ITR3_25MainJson (ITR3_25MainJson.2.cs), the same year's other return, which declares it.
                    public long BadDebtDoubtProvn { get; set; }
                }
            }
        }
    }
}
