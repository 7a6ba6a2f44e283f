/*
 * Declares nested data classes that Newtonsoft.Json maps to and from the JSON of a long-term
 * capital gain schedule and its deduction-claim details. Each nested class becomes a nested JSON
 * object, and each List becomes a JSON array. Output is shaped only by attributes and
 * ShouldSerialize methods. Properties marked NullValueHandling.Ignore drop out when null, and each
 * ShouldSerializeX method that Json.NET matches to a property by name drops that property when it
 * is zero or an empty string. No code here computes totals, so any relation between a Total field
 * and its parts must be kept by whoever fills the objects.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2U_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleCGFor23Json
            {
                public partial class LongTermCapGain23Json
                {
                    /// <summary>
                    /// The property-level NullValueHandling.Ignore overrides the serializer-wide
                    /// null setting for this one property. A null object is left out of the JSON
                    /// instead of being written as null, while a non-null object with all-default
                    /// fields is still written in full.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }
                    /// <summary>
                    /// The flag is a string, not a bool, so the JSON carries whatever text is
                    /// assigned with no check of its value. When it is null the key is omitted.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string UnutilizedLtcgFlag { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgPrvYrLtcgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// The deemed-gain and pass-through amounts below have no attribute or
                    /// ShouldSerialize guard. Each is written on every serialization and is 0 when
                    /// never set, so a reader of the JSON cannot tell an unset amount from a real
                    /// zero.
                    /// </summary>
                    public Int64 AmtDeemedLtcg { get; set; }
                    public Int64 AmtDeemedLtcgTransferBE { get; set; }
                    public Int64 AmtDeemedLtcgTransferAE { get; set; }
                    /// <summary>
                    /// The Total fields are stored values only. Nothing in this class adds the
                    /// AmtDeemedLtcg-style parts into them, so code that changes a part must also
                    /// update the matching total before serializing.
                    /// </summary>
                    public Int64 TotalAmtDeemedLtcg { get; set; }
                    public Int64 TotalAmtDeemedLtcgTransferBE { get; set; }
                    public Int64 TotalAmtDeemedLtcgTransferAE { get; set; }
                    public Int64 PassThrIncNatureLTCG { get; set; }
                    public Int64 PassThrIncNatureLTCGUs112A { get; set; }
                    /// <summary>
                    /// With no JsonProperty name given, the property name, underscore included,
                    /// becomes the JSON key exactly as written. Renaming a property therefore
                    /// renames its key and breaks reading of JSON produced earlier.
                    /// </summary>
                    public Int64 PassThrIncNatureLTCGUs112A12_5Per { get; set; }
                    public Int64 PassThrIncNatureLTCG10Per { get; set; }
                    public Int64 PassThrIncNatureLTCG12_5Per { get; set; }
                    public Int64 PassThrIncNatureLTCG20Per { get; set; }
                    /// <summary>
                    /// The JSON key is the property name NRICgDTAA, not the type name. The block is
                    /// left out entirely when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public NRITaxUsDTAALtcgTypeJson NRICgDTAA { get; set; }
                    /// <summary>
                    /// This total and TotalAmtTaxUsDTAALtcg below are always written and are not
                    /// derived from the NRIDTAADtls rows.
                    /// </summary>
                    public Int64 TotalAmtNotTaxUsDTAALtcg { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
                    public Int64 TotalAmtTaxUsDTAALtcg { get; set; }
                    /// <summary>
                    /// TotalLTCG is a plain stored figure; nothing here sums the other properties
                    /// of this class into it.
                    /// </summary>
                    public Int64 TotalLTCG { get; set; }

                    /// <summary>
                    /// Holds two EquityOrUnitSec54TypeJson blocks under the keys SaleofAssetNA_BE
                    /// and SaleofAssetNA, plus a combined total. Neither block has a null guard, so
                    /// an unset block follows the serializer's default null handling instead of
                    /// being dropped.
                    /// </summary>
                    public class SaleofAssetNADtlsJson
                    {
                        public EquityOrUnitSec54TypeJson SaleofAssetNA_BE { get; set; }
                        public EquityOrUnitSec54TypeJson SaleofAssetNA { get; set; }
                        public Int64 TotalCapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// Holds a total and an optional list of rate/amount rows. The list is omitted
                    /// when null but written as [] when empty, while the total is always present
                    /// even if the list is absent.
                    /// </summary>
                    public class CapitalLossBuyBackSharesJson
                    {
                        public class CapitalLossBuyBackSharesDtlsDtlsJson
                        {
                            /// <summary>
                            /// Rate is kept as text, so it appears in the JSON as a string and gets
                            /// no numeric check or rounding here. Amount is a whole-number Int64.
                            /// </summary>
                            public string Rate { get; set; }
                            public Int64 Amount { get; set; }
                        }
                        public Int64 TotalCapitalLossBuyBackShares { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<CapitalLossBuyBackSharesDtlsDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
                    }
                    /// <summary>
                    /// Describes land or building sales as a list of per-property detail objects
                    /// plus four stored totals. As elsewhere, the totals are not recalculated from
                    /// the list.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        /// <summary>
                        /// One property's figures. Strings and nested objects here may be null,
                        /// while every Int64 defaults to 0 and is written unless a guard below says
                        /// otherwise.
                        /// </summary>
                        public class SaleofLandBuildDtlsJson
                        {
                            /// <summary>
                            /// Groups improvement-cost rows with two totals. The row list carries
                            /// no null guard, so a null list is written or skipped according to the
                            /// serializer's settings.
                            /// </summary>
                            public class CostOfImprovementsJson
                            {
                                public class CostOfImprovementsDtlsJson
                                {
                                    /// <summary>
                                    /// slno is the only Int32 in the row; the cost fields beside it
                                    /// are Int64.
                                    /// </summary>
                                    public Int32 slno { get; set; }
                                    public Int64 ImproveCost { get; set; }
                                    /// <summary>
                                    /// Dates in these classes are plain strings. No date parsing or
                                    /// format check happens during serialization, and the text goes
                                    /// into the JSON as given.
                                    /// </summary>
                                    public string ImproveDate { get; set; }
                                    public Int64 CostOfImpIndex { get; set; }
                                }
                                public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                                public Int64 TotalImprovecost { get; set; }
                                public Int64 TotalindexImprovecost { get; set; }

                            }

                            public Int64 FullConsideration { get; set; }
                            /// <summary>
                            /// Json.NET calls ShouldSerializeDateofPurchase by naming convention
                            /// before writing DateofPurchase. It returns false for both null and
                            /// "", so either value leaves the key out rather than writing null or
                            /// an empty string. For example, DateofPurchase = "" gives no
                            /// DateofPurchase key at all.
                            /// </summary>
                            public string DateofPurchase { get; set; }
                            public Boolean ShouldSerializeDateofPurchase()
                            {
                                if (String.IsNullOrEmpty(DateofPurchase))
                                    return false;

                                return true;
                            }
                            public string DateofSale { get; set; }
                            public Boolean ShouldSerializeDateofDateofSale()
                            {
                                if (String.IsNullOrEmpty(DateofSale))
                                    return false;

                                return true;
                            }

                            /// <summary>
                            /// PropertyValuation and FullConsideration50C are independent stored
                            /// amounts; nothing here compares them with FullConsideration or picks
                            /// one over the other.
                            /// </summary>
                            public Int64 PropertyValuation { get; set; }
                            public Int64 FullConsideration50C { get; set; }
                            /// <summary>
                            /// Names such as AquisitCost are emitted exactly as spelled. Code that
                            /// produces or reads this JSON must use the same spelling.
                            /// </summary>
                            public Int64 AquisitCost { get; set; }
                            public Int64 AquisitCostIndex { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public CostOfImprovementsJson CostOfImprovements { get; set; }
                            public Int64 ExpOnTrans { get; set; }
                            /// <summary>
                            /// TotalDedn, Balance and their ForEiB counterparts are stored side by
                            /// side. No code here derives one from another, so each must be set
                            /// explicitly.
                            /// </summary>
                            public Int64 TotalDedn { get; set; }
                            public Int64 TotalDednForEiB { get; set; }
                            public Int64 Balance { get; set; }
                            public Int64 BalanceForEiB { get; set; }
                            /// <summary>
                            /// The exemption block is skipped when null. Its ExemptionGrandTotal is
                            /// held inside that block, not in the LTCG fields of this class.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54SaleLandTypeJson ExemptionOrDednUs54 { get; set; }
                            public Int64 LTCGonImmvblPrprty { get; set; }
                            public Int64 LTCGonImmvblPrprtyBE { get; set; }
                            /// <summary>
                            /// These three tax figures are always written, defaulting to 0; they
                            /// are stored values with no calculation attached.
                            /// </summary>
                            public Int64 TaxSec1121aiiB { get; set; }
                            public Int64 TaxSec1121a { get; set; }
                            public Int64 ExcessAmtSec1121a { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                        /// <summary>
                        /// The per-property list is omitted when null, while the four totals after
                        /// it are always written.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
                        public Int64 TotalLTCGImmblPrprty { get; set; }
                        public Int64 TotalLTCGImmblPrprtyBE { get; set; }
                        public Int64 TotalLTCGImmblPrprtyAE { get; set; }
                        public Int64 TotalExcessTax { get; set; }

                    }
                    /// <summary>
                    /// A shorter shape than EquityOrUnitSec54TypeJson, without the four
                    /// FullValueConsd and FairMrktValue fields. Its DeductSec48 has no null guard,
                    /// so a null there follows the serializer's default.
                    /// </summary>
                    public class EquityOrUnitSec54TypeDebn112Json
                    {
                        public Int64 FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// The _BE counterpart of the shape above. It uses a different deduction type,
                    /// DeductSec48_1121_BEJson, and adds the ForExcess balances and three tax
                    /// amounts, all written on every serialization.
                    /// </summary>
                    public class EquityOrUnitSec54TypeDebn112_BEJson
                    {
                        public Int64 FullConsideration { get; set; }
                        public DeductSec48_1121_BEJson DeductSec48 { get; set; }
                        public Int64 BalanceCG { get; set; }
                        public Int64 BalanceCGForExcess { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                        public Int64 CapgainonAssetsForExcess { get; set; }
                        public Int64 Tax_S1121_20 { get; set; }
                        public Int64 Tax_S1121P_10 { get; set; }
                        public Int64 ExcessTax { get; set; }
                    }
                    /// <summary>
                    /// Links a section code to two detail blocks of different types.
                    /// Proviso112Applicabledtls_BE can carry the extra tax fields of
                    /// EquityOrUnitSec54TypeDebn112_BEJson, while Proviso112Applicabledtls uses the
                    /// shorter shape.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        public EquityOrUnitSec54TypeDebn112_BEJson Proviso112Applicabledtls_BE { get; set; }
                        public EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Same keys as Proviso112ApplicableJson, but both blocks use the shorter
                    /// EquityOrUnitSec54TypeDebn112Json. Fields such as ExcessTax or Tax_S1121_20
                    /// cannot appear under this class.
                    /// </summary>
                    public class Proviso112Applicable_115ACAJson
                    {
                        public string Proviso112SectionCode { get; set; }
                        public EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls_BE { get; set; }
                        public EquityOrUnitSec54TypeDebn112Json Proviso112Applicabledtls { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Each figure comes as a triple: plain, TransferBE or BE, and TransferAE or
                    /// AE. All nine are stored separately, and none is computed from the others.
                    /// </summary>
                    public class EquityShareUs112AJson
                    {
                        public Int64 BalanceCG { get; set; }
                        public Int64 BalanceCGTransferBE { get; set; }
                        public Int64 BalanceCGTransferAE { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 DeductionUs54FBE { get; set; }
                        public Int64 DeductionUs54FAE { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                        public Int64 CapgainonAssetsTransferBE { get; set; }
                        public Int64 CapgainonAssetsTransferAE { get; set; }
                    }
                    /// <summary>
                    /// Each of the three figures has four stored variants: plain, TransferBEListDb,
                    /// TransferBE and TransferAE. They are kept independent, and all twelve are
                    /// always written.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public Int64 LTCGWithoutBenefit { get; set; }
                        public Int64 LTCGWithoutBenefitTransferBEListDb { get; set; }
                        public Int64 LTCGWithoutBenefitTransferBE { get; set; }
                        public Int64 LTCGWithoutBenefitTransferAE { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 DeductionUs54FTransferBEListDb { get; set; }
                        public Int64 DeductionUs54FTransferBE { get; set; }
                        public Int64 DeductionUs54FTransferAE { get; set; }
                        public Int64 BalanceCG { get; set; }
                        public Int64 BalanceCGTransferBEListDb { get; set; }
                        public Int64 BalanceCGTransferBE { get; set; }
                        public Int64 BalanceCGTransferAE { get; set; }
                    }
                    /// <summary>
                    /// Two optional lists of section-coded entries share one total. Each list is
                    /// dropped when null, but TotalNRIOnSec112and115 is always present and is not
                    /// summed from the lists here.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        /// <summary>
                        /// One entry pairs a SectionCode with a _BE and an _AE detail block.
                        /// Neither block has a null guard, so both keys follow the serializer's
                        /// null handling.
                        /// </summary>
                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode { get; set; }
                            public NRIOnSec112and115Dtls_BEJson NRIOnSec112and115Dtls_BE { get; set; }
                            public NRIOnSec112and115Dtls_AEJson NRIOnSec112and115Dtls_AE { get; set; }
                        }
                        /// <summary>
                        /// Same fields as EquityOrUnitSec54TypeJson plus a SectionCode, so each row
                        /// states its own section alongside its figures.
                        /// </summary>
                        public class NRIOnSec115ADDtlsJson
                        {
                            public string SectionCode { get; set; }
                            public Int64 FullValueConsdRecvUnqshr { get; set; }
                            public Int64 FairMrktValueUnqshr { get; set; }
                            public Int64 FullValueConsdSec50CA { get; set; }
                            public Int64 FullValueConsdOthUnqshr { get; set; }
                            public Int64 FullConsideration { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DeductSec48Json DeductSec48 { get; set; }
                            public Int64 BalanceCG { get; set; }
                            public Int64 DeductionUs54F { get; set; }
                            public Int64 CapgainonAssets { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIOnSec115ADDtlsJson> NRIOnSec115ADDtls { get; set; }
                        public Int64 TotalNRIOnSec112and115 { get; set; }

                    }
                    /// <summary>
                    /// The _BE detail block declares its own nested deduction class rather than
                    /// reusing DeductSec48Json. Its DeductSec48 therefore always has exactly these
                    /// four Int64 fields.
                    /// </summary>
                    public class NRIOnSec112and115Dtls_BEJson
                    {
                        public class DeductSec48BEJson
                        {
                            public Int64 AquisitCost { get; set; }
                            public Int64 ImproveCost { get; set; }
                            public Int64 ExpOnTrans { get; set; }
                            public Int64 TotalDedn { get; set; }
                        }
                        public Int64 FullValueConsdRecvUnqshr { get; set; }
                        public Int64 FairMrktValueUnqshr { get; set; }
                        public Int64 FullValueConsdSec50CA { get; set; }
                        public Int64 FullValueConsdOthUnqshr { get; set; }
                        public Int64 FullConsideration { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48BEJson DeductSec48 { get; set; }
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Same shape as the _BE block, but declared as separate classes. A field added
                    /// to one does not appear in the other, and the two cannot be assigned to each
                    /// other.
                    /// </summary>
                    public class NRIOnSec112and115Dtls_AEJson
                    {
                        public class DeductSec48AEJson
                        {
                            public Int64 AquisitCost { get; set; }
                            public Int64 ImproveCost { get; set; }
                            public Int64 ExpOnTrans { get; set; }
                            public Int64 TotalDedn { get; set; }
                        }
                        public Int64 FullValueConsdRecvUnqshr { get; set; }
                        public Int64 FairMrktValueUnqshr { get; set; }
                        public Int64 FullValueConsdSec50CA { get; set; }
                        public Int64 FullValueConsdOthUnqshr { get; set; }
                        public Int64 FullConsideration { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48AEJson DeductSec48 { get; set; }
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Follows the plain, TransferBE and TransferAE triple pattern for three
                    /// figures, all stored and written independently.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        public Int64 SaleonSpecAsset { get; set; }
                        public Int64 SaleonSpecAssetTransferBE { get; set; }
                        public Int64 SaleonSpecAssetTransferAE { get; set; }
                        public Int64 DednSpecAssetus115 { get; set; }
                        public Int64 DednSpecAssetus115BE { get; set; }
                        public Int64 DednSpecAssetus115AE { get; set; }
                        public Int64 BalonSpeciAsset { get; set; }
                        public Int64 BalonSpeciAssetTransferBE { get; set; }
                        public Int64 BalonSpeciAssetTransferAE { get; set; }
                    }
                    /// <summary>
                    /// Shared by both blocks of SaleofAssetNADtlsJson. Its DeductSec48 is dropped
                    /// when null, while the Int64 figures are always written.
                    /// </summary>
                    public class EquityOrUnitSec54TypeJson
                    {
                        public Int64 FullValueConsdRecvUnqshr { get; set; }
                        public Int64 FairMrktValueUnqshr { get; set; }
                        public Int64 FullValueConsdSec50CA { get; set; }
                        public Int64 FullValueConsdOthUnqshr { get; set; }
                        public Int64 FullConsideration { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DeductSec48Json DeductSec48 { get; set; }
                        public Int64 BalanceCG { get; set; }
                        public Int64 DeductionUs54F { get; set; }
                        public Int64 CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Wraps an optional list of rows; a null list drops the UnutilizedCgPrvYrDtls
                    /// key and leaves an empty object.
                    /// </summary>
                    public class UnutilizedCgPrvYrLtcgJson
                    {
                        public class UnutilizedCgPrvYrDtlsJson
                        {
                            /// <summary>
                            /// PrvYrInWhichAsstTrnsfrd and SectionClmd have no guard, so a null
                            /// here follows the serializer's default null handling.
                            /// </summary>
                            public string PrvYrInWhichAsstTrnsfrd { get; set; }
                            public string SectionClmd { get; set; }
                            public string YrInWhichAssetAcq { get; set; }
                            /// <summary>
                            /// Returns true only for non-null, non-empty text, so Json.NET writes
                            /// YrInWhichAssetAcq only when it holds some characters.
                            /// </summary>
                            public Boolean ShouldSerializeYrInWhichAssetAcq()
                            {
                                if (!String.IsNullOrEmpty(YrInWhichAssetAcq))
                                    return true;

                                return false;
                            }

                            public Int64 AmtUtilized { get; set; }
                            /// <summary>
                            /// The guard tests only for zero. AmtUtilized = 0 omits the key, while
                            /// a negative value such as -5 is non-zero and is written.
                            /// AmtUnutilized below has no guard, so its zero is always emitted.
                            /// </summary>
                            public Boolean ShouldSerializeAmtUtilized()
                            {
                                if (AmtUtilized != 0)
                                    return true;

                                return false;
                            }

                            public Int64 AmtUnutilized { get; set; }
                            /// <summary>
                            /// Omitted for null or ""; any other text, including whitespace, is
                            /// written.
                            /// </summary>
                            public string DateofWithdrawalBE { get; set; }
                            public Boolean ShouldSerializeDateofWithdrawalBE()
                            {
                                if (!String.IsNullOrEmpty(DateofWithdrawalBE))
                                    return true;

                                return false;
                            }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                    }
                    /// <summary>
                    /// Wraps an optional list of treaty rows; the list key is dropped when null.
                    /// </summary>
                    public class NRITaxUsDTAALtcgTypeJson
                    {
                        public class NRIDTAADtlsJson
                        {
                            public Int64 DTAAamt { get; set; }
                            public string ItemNoincl { get; set; }
                            public string CountryName { get; set; }
                            public string CountryCodeExcludingIndia { get; set; }
                            public string DTAAarticle { get; set; }
                            /// <summary>
                            /// The three rates are double, unlike the Int64 amounts, so fractional
                            /// rates are kept and Json.NET writes them as JSON numbers, e.g. 12.5
                            /// rather than "12.5".
                            /// </summary>
                            public double RateAsPerTreaty { get; set; }
                            /// <summary>
                            /// The flag is a string, so its JSON value is whatever text is stored;
                            /// no yes/no check exists here.
                            /// </summary>
                            public string TaxRescertifiedFlag { get; set; }
                            public string SecITAct { get; set; }
                            public double RateAsPerITAct { get; set; }
                            public double ApplicableRate { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                    }
                    /// <summary>
                    /// Holds a list of section-code/amount rows and a grand total. The list drops
                    /// out when null, while ExemptionGrandTotal is always written and not computed
                    /// from the rows.
                    /// </summary>
                    public class ExemptionOrDednUs54SaleLandTypeJson
                    {
                        public class ExemptionOrDednUs54DtlsJson
                        {
                            public string ExemptionSecCode { get; set; }
                            public Int64 ExemptionAmount { get; set; }
                        }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                        public Int64 ExemptionGrandTotal { get; set; }
                    }
                }
                public partial class DeducClaimInfoJson
                {
                    /// <summary>
                    /// Used for both the DeducClaimDtlsUs54 and DeducClaimDtlsUs54F lists. Each
                    /// optional field has a ShouldSerialize guard that omits it when zero or
                    /// null/empty. DateofTransfer and AmtDeducted are unguarded and always follow
                    /// normal serialization.
                    /// </summary>
                    public class DeducClaimDtls54n54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewResHouse { get; set; }
                        /// <summary>
                        /// CostofNewResHouse = 0 drops the key; any non-zero value, negative
                        /// included, is written.
                        /// </summary>
                        public Boolean ShouldSerializeCostofNewResHouse()
                        {
                            if (CostofNewResHouse != 0)
                                return true;

                            return false;
                        }

                        public string DateofPurchase { get; set; }
                        public Boolean ShouldSerializeDateofPurchase()
                        {
                            if (!String.IsNullOrEmpty(DateofPurchase))
                                return true;

                            return false;
                        }

                        public Int64 AmtDeposited { get; set; }
                        public Boolean ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;

                            return false;
                        }

                        public string DepositDate { get; set; }
                        public Boolean ShouldSerializeDepositDate()
                        {
                            if (!String.IsNullOrEmpty(DepositDate))
                                return true;

                            return false;
                        }

                        /// <summary>
                        /// AccountNo and IFSC are each guarded separately, so one can appear in the
                        /// JSON without the other.
                        /// </summary>
                        public string AccountNo { get; set; }
                        public Boolean ShouldSerializeAccountNo()
                        {
                            if (!String.IsNullOrEmpty(AccountNo))
                                return true;

                            return false;
                        }

                        public string IFSC { get; set; }
                        public Boolean ShouldSerializeIFSC()
                        {
                            if (!String.IsNullOrEmpty(IFSC))
                                return true;

                            return false;
                        }

                        /// <summary>
                        /// AmtDeducted is always written, so a row with every optional field empty
                        /// still carries its DateofTransfer and AmtDeducted, e.g. an AmtDeducted of
                        /// 0.
                        /// </summary>
                        public Int64 AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Same guard pattern as the 54n54F row, with CostofNewAgriLand in place of
                    /// CostofNewResHouse. AmtDeposited is declared after the bank fields, but its
                    /// guard works the same way.
                    /// </summary>
                    public class DeducClaimDtls54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 CostofNewAgriLand { get; set; }
                        public Boolean ShouldSerializeCostofNewAgriLand()
                        {
                            if (CostofNewAgriLand != 0)
                                return true;

                            return false;
                        }

                        public string DateofPurchase { get; set; }
                        public Boolean ShouldSerializeDateofPurchase()
                        {
                            if (!String.IsNullOrEmpty(DateofPurchase))
                                return true;

                            return false;
                        }

                        public string DepositDate { get; set; }
                        public Boolean ShouldSerializeDepositDate()
                        {
                            if (!String.IsNullOrEmpty(DepositDate))
                                return true;

                            return false;
                        }

                        public string AccountNo { get; set; }
                        public Boolean ShouldSerializeAccountNo()
                        {
                            if (!String.IsNullOrEmpty(AccountNo))
                                return true;

                            return false;
                        }

                        public string IFSC { get; set; }
                        public Boolean ShouldSerializeIFSC()
                        {
                            if (!String.IsNullOrEmpty(IFSC))
                                return true;

                            return false;
                        }

                        public Int64 AmtDeposited { get; set; }
                        public Boolean ShouldSerializeAmtDeposited()
                        {
                            if (AmtDeposited != 0)
                                return true;

                            return false;
                        }

                        public Int64 AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// The smallest row shape: only AmtInvested and DateofInvestment are guarded,
                    /// while DateofTransfer and AmtDeducted are always written.
                    /// </summary>
                    public class DeducClaimDtls54ECn115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public Int64 AmtInvested { get; set; }
                        public Boolean ShouldSerializeAmtInvested()
                        {
                            if (AmtInvested != 0)
                                return true;

                            return false;
                        }

                        public string DateofInvestment { get; set; }
                        public Boolean ShouldSerializeDateofInvestment()
                        {
                            if (!String.IsNullOrEmpty(DateofInvestment))
                                return true;

                            return false;
                        }

                        public Int64 AmtDeducted { get; set; }
                    }
                    /// <summary>
                    /// Each claim list is omitted when null. An empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54 { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54BJson> DeducClaimDtlsUs54B { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54ECn115FJson> DeducClaimDtlsUs54EC { get; set; }

                    /// <summary>
                    /// DeducClaimDtlsUs54F reuses the 54n54F row class, so its rows have the same
                    /// fields and guards as DeducClaimDtlsUs54.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls54n54FJson> DeducClaimDtlsUs54F { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtls115FJson> DeducClaimDtlsUs115F { get; set; }
                    /// <summary>
                    /// TotDeductClaim is always written and is not summed from the claim lists;
                    /// callers must keep it consistent with the AmtDeducted values they fill.
                    /// </summary>
                    public Int64 TotDeductClaim { get; set; }
                }
            }
        }
    }
}
