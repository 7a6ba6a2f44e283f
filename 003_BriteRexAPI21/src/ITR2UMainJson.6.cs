/*
 * Defines nested data classes that mirror a tax-return JSON document, so Newtonsoft.Json can write
 * and read it, with each C# property name used as the JSON key under default serializer settings.
 * The classes only store values: totals and balances are whatever the caller assigns, and nothing
 * here computes or checks them. Two Newtonsoft.Json mechanisms shape the output. JsonProperty with
 * NullValueHandling.Ignore drops a property whose value is null, and a public bool method named
 * ShouldSerialize plus a property name is called while writing to decide whether that property
 * appears. Properties with neither are written under default settings, so a null shows as null and
 * an unset number as 0. Several types, such as DeductSec48Json and TaxPaymentsJson, are shared by
 * more than one parent, so a change to one alters every place it is used.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2UMainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleTCSJson
            {
                public partial class TCSJson
                {
                    /// <summary>
                    /// TotalTCS and AmtTCSClaimedThisYear have no hook and are written even when 0,
                    /// unlike AmtClaimedBySpouse.
                    /// </summary>
                    public Int64 TotalTCS { get; set; }
                    public Int64 AmtTCSClaimedThisYear { get; set; }
                    public Int64 AmtClaimedBySpouse { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json finds this method by its name and calls it while writing. It
                    /// returns false only for exactly 0, so 0 drops the AmtClaimedBySpouse key,
                    /// while 500 or -5 is written. Renaming the property without renaming this
                    /// method means the property is always written.
                    /// </summary>
                    public bool ShouldSerializeAmtClaimedBySpouse()
                    {
                        if (AmtClaimedBySpouse != 0)
                            return true;
                        else
                            return false;
                    }
                }
            }
            /// <summary>
            /// Holds the headline figures as independent Int64 values; for example, NetPayable is
            /// not recomputed here when AmtPayable or TaxUS140B changes.
            /// </summary>
            public class PartB_ATIJson
            {
                /// <summary>
                /// Has no NullValueHandling, so a null HeadOfInc is written as "HeadOfInc": null
                /// rather than left out, unlike ScheduleIT1 and ScheduleIT2 below.
                /// </summary>
                public HeadOfIncJson HeadOfInc { get; set; }
                public Int64 LatestTotInc { get; set; }
                public Int64 UpdatedTotInc { get; set; }
                public Int64 AmtPayable { get; set; }
                public Int64 AmtRefundable { get; set; }
                public Int64 LastAmtPayable { get; set; }
                public Int64 Refund { get; set; }
                public Int64 TotRefund { get; set; }
                public Int64 FeeIncUS234F { get; set; }
                public Int64 RegAssessementTAX { get; set; }
                public Int64 AggrLiabilityRefund { get; set; }
                public Int64 AggrLiabilityNoRefund { get; set; }
                public Int64 AddtnlIncTax { get; set; }
                public Int64 NetPayable { get; set; }
                public Int64 TaxUS140B { get; set; }
                public Int64 TaxDue10_11 { get; set; }

                /// <summary>
                /// Left out when null, so no ScheduleIT1 key appears; assigning an instance, even
                /// one with an empty list, writes the key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }
                public Int64 ReleifUS89 { get; set; }

                /// <summary>
                /// Nests the list one level down, giving JSON shaped as ScheduleIT1, then
                /// TaxPayment1, then TaxPayments. Total sits beside the wrapper and is not summed
                /// from the rows' Amt values here.
                /// </summary>
                public class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1 { get; set; }

                    public Int64 Total { get; set; }

                    public class TaxPayment1Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                /// <summary>
                /// Same shape as ScheduleIT1Json, but the wrapper key is TaxPayment2; the row type
                /// TaxPaymentsJson is shared by both.
                /// </summary>
                public class ScheduleIT2Json
                {
                    public TaxPayment2Json TaxPayment2 { get; set; }

                    public Int64 Total { get; set; }

                    public class TaxPayment2Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                /// <summary>
                /// slno and SrlNoOfChaln are Int64, so any leading zeros are lost, while BSRCode is
                /// a string and keeps its text exactly.
                /// </summary>
                public class TaxPaymentsJson
                {
                    public Int64 slno { get; set; }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// Held as a string, so the date text is written exactly as supplied and its
                    /// format is not checked here.
                    /// </summary>
                    public string DateDep { get; set; }
                    public Int64 SrlNoOfChaln { get; set; }
                    public Int64 Amt { get; set; }
                }
                /// <summary>
                /// Total is stored, not computed, so it keeps its set value if the five head
                /// amounts change.
                /// </summary>
                public class HeadOfIncJson
                {
                    public Int64 Salaries { get; set; }
                    public Int64 IncomeFromHP { get; set; }
                    public Int64 IncomeFromBP { get; set; }
                    public Int64 IncomeFromCG { get; set; }
                    public Int64 IncomeFromOS { get; set; }
                    public Int64 Total { get; set; }
                }
            }
            public class VerificationJson
            {
                /// <summary>
                /// Dropped when null, while Capacity below has no attribute, so a null Capacity
                /// still appears as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJson Declaration { get; set; }


                public string Capacity { get; set; }

                public class DeclarationJson
                {

                    public string AssesseeVerName { get; set; }

                    public string FatherName { get; set; }

                    public string AssesseeVerPAN { get; set; }
                }

            }
            /// <summary>
            /// Every property is written under default settings, so a fresh instance gives two
            /// nulls and ReImbFrmGov as 0.
            /// </summary>
            public class TaxReturnPreparerJson
            {

                public string IdentificationNoOfTRP { get; set; }

                public string NameOfTRP { get; set; }

                public Int64 ReImbFrmGov { get; set; }
            }

            /// <summary>
            /// Shared by EquityOrUnitSec94TypeJson and EquityOrUnitSec94TypeMFonSTTJson, so a
            /// change here alters both outputs.
            /// </summary>
            public class DeductSec48Json
            {
                public Int64 AquisitCost { get; set; }

                public Int64 ImproveCost { get; set; }

                public Int64 TotalImproveCost { get; set; }
                /// <summary>
                /// Called by Newtonsoft.Json while writing: TotalImproveCost of 0 is left out and
                /// any other value is written. ImproveCost above has no hook and is written even at
                /// 0.
                /// </summary>
                public bool ShouldSerializeTotalImproveCost()
                {
                    if (TotalImproveCost == 0)
                        return false;
                    else
                        return true;
                }
                public Int64 ExpOnTrans { get; set; }

                public Int64 TotalDedn { get; set; }
                /// <summary>
                /// A null CostOfImprovements drops the key. A present one whose list is null writes
                /// an empty object, and one with an empty list writes "CostOfImprovementsDtls": [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CostOfImprovementsJson CostOfImprovements { get; set; }

                public class CostOfImprovementsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                    /// <summary>
                    /// slno here is int, not Int64 as in TaxPaymentsJson, and ImproveDate is free
                    /// text written as given.
                    /// </summary>
                    public class CostOfImprovementsDtlsJson
                    {

                        public int slno { get; set; }

                        public Int64 ImproveCost { get; set; }

                        public string ImproveDate { get; set; }

                        public Int64 CostOfImpIndex { get; set; }
                    }
                }
            }

            public class TrnsfImmblPrprtyJson
            {
                /// <summary>
                /// A null list drops the key, while an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }

                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// Writes PANofBuyer only when it is neither null nor empty. Whitespace such as
                    /// " " counts as present and is written.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!String.IsNullOrEmpty(PANofBuyer))
                            return true;
                        else
                            return false;
                    }

                    public string AaadhaarOfBuyer { get; set; }
                    /// <summary>
                    /// Same rule for AaadhaarOfBuyer, checked on its own, so a row may carry either
                    /// identifier, both or neither. NameOfBuyer has no hook and is written even
                    /// when null.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!String.IsNullOrEmpty(AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// A Double, so a share such as 33.33 may not be held exactly. PinCode below is
                    /// Int64 with no zero check, so an unset pin is written as 0.
                    /// </summary>
                    public Double PercentageShare { get; set; }

                    public Int64 Amount { get; set; }

                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public Int64 PinCode { get; set; }
                }
            }

            /// <summary>
            /// The consideration parts and FullConsideration are separate stored values; nothing
            /// here adds the four into FullConsideration or subtracts DeductSec48 to give
            /// BalanceCG.
            /// </summary>
            public class EquityOrUnitSec94TypeJson
            {
                public Int64 FullValueConsdRecvUnqshr { get; set; }
                public Int64 FairMrktValueUnqshr { get; set; }
                public Int64 FullValueConsdSec50CA { get; set; }
                public Int64 FullValueConsdOthUnqshr { get; set; }
                public Int64 FullConsideration { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public Int64 BalanceCG { get; set; }
                public Int64 LossSec94of7Or94of8 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }

            /// <summary>
            /// Same as EquityOrUnitSec94TypeJson without the four consideration breakdown fields,
            /// and it reuses DeductSec48Json with the same null rule.
            /// </summary>
            public class EquityOrUnitSec94TypeMFonSTTJson
            {
                public Int64 FullConsideration { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public Int64 BalanceCG { get; set; }
                public Int64 LossSec94of7Or94of8 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }
            public class UnutilizedCgPrvYrStcgJson
            {
                /// <summary>
                /// A null list drops the key, while an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                public class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }

                    public string SectionClmd { get; set; }

                    public string YrInWhichAssetAcq { get; set; }

                    public Int64 AmtUtilized { get; set; }

                    public Int64 AmtUnutilized { get; set; }
                }
            }
            public class NRITaxUsDTAAStcgTypeJson
            {
                /// <summary>
                /// Has no NullValueHandling, so a null list is written as "NRIDTAADtls": null,
                /// unlike the other detail lists in this file.
                /// </summary>
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                public class NRIDTAADtlsJson
                {
                    public Int64 DTAAamt { get; set; }

                    public string ItemNoincl { get; set; }

                    public string CountryName { get; set; }

                    public string CountryCode { get; set; }

                    public string DTAAarticle { get; set; }

                    /// <summary>
                    /// The three rates are float, with about seven significant digits, so a rate
                    /// such as 0.1 is held approximately. TaxRescertifiedFlag is a string, not a
                    /// bool, and is written as given.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }

                    public string TaxRescertifiedFlag { get; set; }

                    public string SecITAct { get; set; }

                    public float RateAsPerITAct { get; set; }

                    public float ApplicableRate { get; set; }
                }

            }

            /// <summary>
            /// Uses Double for quantities and per-unit figures, for example NumSharesUnits of 12.5,
            /// and Int64 for totals. TotSaleValue is stored separately and is not computed here as
            /// NumSharesUnits times SalePricePerShareUnit.
            /// </summary>
            public class Schedule112A115ADTypeJson
            {
                public string ShareOnOrBefore { get; set; }
                public string ISINCode { get; set; }

                public string ShareUnitName { get; set; }

                public Double NumSharesUnits { get; set; }

                public Double SalePricePerShareUnit { get; set; }

                public Int64 TotSaleValue { get; set; }

                public Int64 CostAcqWithoutIndx { get; set; }

                public Double AcquisitionCost { get; set; }

                public Int64 LTCGBeforelowerB1B2 { get; set; }

                public Double FairMktValuePerShareunit { get; set; }

                public Int64 TotFairMktValueCapAst { get; set; }

                public Double ExpExclCnctTransfer { get; set; }
                public Int64 TotalDeductions { get; set; }
                public Int64 Balance { get; set; }

            }
            /// <summary>
            /// Five Int64 amounts inside a DateRange wrapper, each written even when 0. The class
            /// keeps no total across them.
            /// </summary>
            public class DateRangeTypeJson
            {
                public DateRangeJson DateRange { get; set; }

                public class DateRangeJson
                {
                    public Int64 Upto15Of6 { get; set; }

                    public Int64 Upto15Of9 { get; set; }

                    public Int64 Up16Of9To15Of12 { get; set; }

                    public Int64 Up16Of12To15Of3 { get; set; }

                    public Int64 Up16Of3To31Of3 { get; set; }
                }
            }
            /// <summary>
            /// PinCode is Int64 with no ShouldSerialize hook, so it is always written, even as 0,
            /// unlike the two address classes below.
            /// </summary>
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                public Int64 PinCode { get; set; }
            }

            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                /// <summary>
                /// An int, so it holds at most 2,147,483,647. A value of 0 drops the key, and
                /// ZipCode has its own hook, so an address may be written with either value, both
                /// or neither.
                /// </summary>
                public int PinCode { get; set; }
                public bool ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                        return false;
                    else
                        return true;
                }


                public string ZipCode { get; set; }
                /// <summary>
                /// ZipCode is written only when it is neither null nor empty; whitespace alone
                /// still counts as present.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (String.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }

            }
            /// <summary>
            /// Same hooks as AddressDetailJson, but PinCode is Int64 and CountryCode is added.
            /// CountryCode has no hook, so a null is written as null.
            /// </summary>
            public class AddressDetailWithZipCodeJson
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }

                public string CountryCode { get; set; }
                public Int64 PinCode { get; set; }
                public bool ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                        return false;
                    else
                        return true;
                }

                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (String.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Both strings are written under default settings, so unset values appear as null.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJson
            {
                public string TAN { get; set; }

                public string EmployerOrDeductorOrCollecterName { get; set; }

            }
            /// <summary>
            /// The six amounts are always written, while the two identifier strings below are
            /// written only when non-empty, each checked on its own.
            /// </summary>
            public class TaxDeductCreditDtlsJson
            {
                public Int64 TaxDeductedOwnHands { get; set; }
                public Int64 TaxDeductedIncome { get; set; }
                public Int64 TaxDeductedTDS { get; set; }
                public Int64 TaxClaimedOwnHands { get; set; }
                public Int64 TaxClaimedIncome { get; set; }
                public Int64 TaxClaimedTDS { get; set; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// Returns false for null or empty, so an unset PAN adds no key. Any other text,
                /// even whitespace, is written.
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (!String.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                        return true;
                    else
                        return false;
                }
                public string SpouseOthPrsnAadhaar { get; set; }
                /// <summary>
                /// Same rule for SpouseOthPrsnAadhaar, independent of the PAN check, so either may
                /// appear without the other.
                /// </summary>
                public bool ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (!String.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                        return true;
                    else
                        return false;
                }
            }
        }
    }
}
