/*
 * Plain data classes that Newtonsoft.Json turns into nested JSON and reads back. Each nested class
 * becomes a nested object and each List becomes an array. No member computes or checks a value:
 * totals, balances and flags hold only what the caller sets, so the code that fills these objects
 * keeps them consistent. Amounts are long, so they can never be null and an unset one holds 0. A
 * reference property marked NullValueHandling.Ignore is left out of the output when null, and
 * DeductPAN is left out through a ShouldSerialize method instead.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleESRJSon
            {
                public partial class DeductionUs35JSon
                {
                    /// <summary>
                    /// Each Section35 class is a single-member wrapper that holds one
                    /// Deductus35JSon under the key DeductUs35, so a section's JSON looks like
                    /// {"DeductUs35":{"AmtDebPL":0,...}}.
                    /// </summary>
                    public class Section35_1_IJSon
                    {
                        /// <summary>
                        /// Null unless the caller assigns it; with no attribute here, how a null is
                        /// written follows the serializer's settings.
                        /// </summary>
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    /// <summary>
                    /// Same members as Section35_1_IJSon, but a separate type, so a value of one
                    /// can't be assigned to a property typed as another.
                    /// </summary>
                    public class Section35_1_IiJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    public class Section35_1_IiaJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    public class Section35_1_IiiJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    public class Section35_1_IvJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    /// <summary>
                    /// Wrapper for the Section35_2AA property below; like the others it adds one
                    /// nesting level around Deductus35JSon.
                    /// </summary>
                    public class Section35_2AAJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    public class Section35_2ABJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    public class Section35_CCCJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    public class Section35_CCDJSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    /// <summary>
                    /// Wraps the TotUs35 property and holds whatever total the caller puts in it;
                    /// it does not add up the section amounts.
                    /// </summary>
                    public class Totus35JSon
                    {
                        public Deductus35JSon DeductUs35 { get; set; }
                    }
                    /// <summary>2AA - ScheduleESR</summary>
                    public Section35_2AAJSon Section35_2AA { get; set; }

                    /// <summary>
                    /// Each section property is written under its own name, so Section35_2AB,
                    /// Section35_CCC, Section35_CCD and TotUs35 become sibling keys of
                    /// Section35_2AA.
                    /// </summary>
                    public Section35_2ABJSon Section35_2AB { get; set; }

                    public Section35_CCCJSon Section35_CCC { get; set; }

                    public Section35_CCDJSon Section35_CCD { get; set; }

                    /// <summary>
                    /// Nothing here ties this total to the amounts in the sibling sections.
                    /// </summary>
                    public Totus35JSon TotUs35 { get; set; }


                }
            }

            /// <summary>
            /// Shared amount record that every Section35 wrapper points to; it is declared directly
            /// in ITRJSon, so code outside DeductionUs35JSon can use it as well.
            /// </summary>
            public class Deductus35JSon
            {
                /// <summary>
                /// The three amounts are independent fields; ExcessAmtOverDebPL is not computed
                /// from the other two here.
                /// </summary>
                public long AmtDebPL { get; set; }
                public long AmtUs35Allowable { get; set; }
                public long ExcessAmtOverDebPL { get; set; }
            }
            public partial class ScheduleCGFor23JSon
            {
                /// <summary>
                /// Its nested classes reuse names that also appear in LongTermCapGain23Json, but
                /// because they are nested in different classes they are different types with
                /// different members.
                /// </summary>
                public class ShortTermCapGainFor23JSon
                {
                    /// <summary>
                    /// When this whole object is null, the SaleofLandBuild property that holds it
                    /// is left out of the output because of its Ignore attribute.
                    /// </summary>
                    public class SaleofLandBuildJson
                    {
                        public class SaleofLandBuildDtlsJson
                        {
                            /// <summary>
                            /// Each row holds inputs and results side by side. None of them is
                            /// computed, so Balance is only what the caller stored, not
                            /// FullConsideration50C minus TotalDedn.
                            /// </summary>
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            /// <summary>
                            /// No Ignore attribute here, while TrnsfImmblPrprty below has one. A
                            /// null here follows the serializer's settings, but a null
                            /// TrnsfImmblPrprty is dropped. The long-term row does the reverse.
                            /// </summary>
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                        /// <summary>
                        /// A null list follows the serializer's settings; an empty list is written
                        /// as [].
                        /// </summary>
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                    }
                    /// <summary>
                    /// Three amounts with no logic between them; CapgainonAssets is not derived
                    /// from FullConsideration and NetWorthOfDivision.
                    /// </summary>
                    public class SlumpSaleInStcgJson
                    {
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long CapgainonAssets { get; set; }
                    }

                    /// <summary>
                    /// When it is null, the output lacks the SaleofLandBuild key entirely instead
                    /// of holding a null.
                    /// </summary>
                    [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
                    /// <summary>
                    /// Each element pairs one details object with a section code string; the list
                    /// itself carries no Ignore attribute.
                    /// </summary>
                    public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }

                    /// <summary>
                    /// Element of EquityMFonSTT. A null details object is dropped from the
                    /// element's JSON, leaving only MFSectionCode.
                    /// </summary>
                    public class EquityMFonSTTJson
                    {
                        [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                        public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }
                        /// <summary>
                        /// Any string passes; nothing here restricts which codes are accepted.
                        /// </summary>
                        public string MFSectionCode { get; set; }
                    }
                    /// <summary>
                    /// Two amounts split by whether STT was paid; the class keeps no total of the
                    /// two.
                    /// </summary>
                    public class NRITransacSec48DtlJson
                    {
                        public long NRItaxSTTPaid { get; set; }
                        public long NRItaxSTTNotPaid { get; set; }
                    }
                    /// <summary>
                    /// JSON keys are the property names as written, so renaming this or any sibling
                    /// property changes the key that readers of the JSON see.
                    /// </summary>
                    public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
                    /// <summary>
                    /// Shares its first eight members with SaleOnOtherAssetsJson. That class adds
                    /// DeemedStcgOnAssets and ExemptionOrDednUs54, so the two types can't stand in
                    /// for each other.
                    /// </summary>
                    public class NRISecur115ADJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        /// <summary>
                        /// Stored as given; no step here subtracts DeductSec48 or
                        /// LossSec94of7Or94of8 from FullConsideration.
                        /// </summary>
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    public NRISecur115ADJson NRISecur115AD { get; set; }
                    public class SaleOnOtherAssetsJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long LossSec94of7Or94of8 { get; set; }
                        public long DeemedStcgOnAssets { get; set; }
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }

                    }
                    public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
                    /// <summary>
                    /// The flag is a string rather than a bool, so any text passes through; it is
                    /// not linked to whether UnutilizedCg below is null.
                    /// </summary>
                    public string UnutilizedStcgFlag { get; set; }
                    /// <summary>
                    /// With Ignore, a null UnutilizedCg drops its key while UnutilizedStcgFlag is
                    /// still written.
                    /// </summary>
                    [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// Deemed-gain and pass-through amounts are separate fields; none of them is
                    /// summed into TotalSTCG here.
                    /// </summary>
                    public long AmtDeemedStcg { get; set; }
                    public long TotalAmtDeemedStcg { get; set; }
                    public long PassThrIncNatureSTCG { get; set; }
                    public long PassThrIncNatureSTCG15Per { get; set; }
                    public long PassThrIncNatureSTCG30Per { get; set; }
                    public long PassThrIncNatureSTCGAppRate { get; set; }
                    /// <summary>
                    /// Dropped from the output when null. The two DTAA totals after it are longs
                    /// and so can never be null.
                    /// </summary>
                    [JsonProperty(
NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAAStcg { get; set; }
                    public long TotalAmtTaxUsDTAAStcg { get; set; }

                    /// <summary>
                    /// Holds the caller's short-term total. Nothing in this class adds the
                    /// sub-sections into it, so a change to any amount above has to be carried into
                    /// this total separately.
                    /// </summary>
                    public long TotalSTCG { get; set; }
                }
                /// <summary>
                /// Long-term counterpart of the short-term class. Its land and building row adds
                /// AquisitCostIndex and puts the Ignore attribute on ExemptionOrDednUs54 rather
                /// than on TrnsfImmblPrprty.
                /// </summary>
                public class LongTermCapGain23Json
                {
                    public class SaleofLandBuildJson
                    {
                        public class SaleofLandBuildDtlsJson
                        {
                            public long FullConsideration { get; set; }
                            public long PropertyValuation { get; set; }
                            public long FullConsideration50C { get; set; }
                            public long AquisitCost { get; set; }
                            public long ImproveCost { get; set; }
                            /// <summary>
                            /// Appears only in the long-term row; it is stored as given, not
                            /// computed from AquisitCost.
                            /// </summary>
                            public long AquisitCostIndex { get; set; }
                            public long ExpOnTrans { get; set; }
                            public long TotalDedn { get; set; }
                            public long Balance { get; set; }
                            /// <summary>
                            /// A null ExemptionOrDednUs54 is left out here. A null TrnsfImmblPrprty
                            /// below follows the serializer's settings, the reverse of the
                            /// short-term row.
                            /// </summary>
                            [JsonProperty(
         NullValueHandling = NullValueHandling.Ignore)]
                            public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                            public long CapgainonAssets { get; set; }
                            public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        }
                        /// <summary>
                        /// As in the short-term class, this list has no Ignore attribute, while the
                        /// SaleofLandBuild property that holds it does.
                        /// </summary>
                        public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

                    }
                    /// <summary>
                    /// Adds SlumpBalance and ExemptionOrDednUs54 to the short-term slump sale
                    /// fields. The different casing of the class name affects only C# code, since
                    /// JSON keys come from property names.
                    /// </summary>
                    public class SlumpSaleInLtcgJSon
                    {
                        public long FullConsideration { get; set; }
                        public long NetWorthOfDivision { get; set; }
                        public long SlumpBalance { get; set; }
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    /// <summary>
                    /// Has the same five members as Proviso112ApplicabledtlsJson but is a separate
                    /// type; its CapgainonAssets is not derived from the other four.
                    /// </summary>
                    public class SaleofBondsDebntrJson
                    {
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                    public SaleofLandBuildJson SaleofLandBuild { get; set; }
                    public SlumpSaleInLtcgJSon SlumpSaleInLtcg { get; set; }
                    public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
                    /// <summary>
                    /// Each element holds a section code and its own details object, so several
                    /// sections can each carry separate amounts.
                    /// </summary>
                    public List<Proviso112ApplicableJson> Proviso112Applicable { get; set; }

                    /// <summary>
                    /// Element type of Proviso112Applicable; the amounts sit one level down under
                    /// the key Proviso112Applicabledtls.
                    /// </summary>
                    public class Proviso112ApplicableJson
                    {
                        public class Proviso112ApplicabledtlsJson
                        {
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long DeductionUs54F { get; set; }
                            public long CapgainonAssets { get; set; }

                        }
                        public string Proviso112SectionCode { get; set; }
                        public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
                    }
                    /// <summary>
                    /// Holds only three amounts with no consideration or cost fields, so BalanceCG
                    /// is supplied directly rather than built from inputs here.
                    /// </summary>
                    public class SaleOfEquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }

                    /// <summary>
                    /// Three amounts held with no derivation among them.
                    /// </summary>
                    public class NRIProvisoSec48Json
                    {
                        public long LTCGWithoutBenefit { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long BalanceCG { get; set; }
                    }
                    public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }

                    /// <summary>
                    /// Wraps a list of detail rows, each tagged with its own SectionCode string, so
                    /// one object can carry rows for different section codes.
                    /// </summary>
                    public class NRIOnSec112and115Json
                    {
                        public class NRIOnSec112and115DtlsJson
                        {
                            public string SectionCode { get; set; }
                            public long FullValueConsdRecvUnqshr { get; set; }
                            public long FairMrktValueUnqshr { get; set; }
                            public long FullValueConsdSec50CA { get; set; }
                            public long FullValueConsdOthUnqshr { get; set; }
                            public long FullConsideration { get; set; }
                            public DeductSec48Json DeductSec48 { get; set; }
                            public long BalanceCG { get; set; }
                            public long DeductionUs54F { get; set; }
                            public long CapgainonAssets { get; set; }

                        }
                        public List<NRIOnSec112and115DtlsJson> NRIOnSec112and115Dtls { get; set; }
                    }
                    public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }
                    /// <summary>
                    /// Same three members as SaleOfEquityShareUs112AJson, but a separate type, so
                    /// values must be copied field by field to move between them.
                    /// </summary>
                    public class NRISaleOfEquityShareUs112AJson
                    {
                        public long BalanceCG { get; set; }
                        public long DeductionUs54F { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }

                    /// <summary>
                    /// Two parallel sets of sale, deduction and balance for the two asset groups;
                    /// no balance is computed from its sale and deduction here.
                    /// </summary>
                    public class NRISaleofForeignAssetJson
                    {
                        public long SaleonSpecAsset { get; set; }
                        public long DednSpecAssetus115 { get; set; }
                        public long BalonSpeciAsset { get; set; }
                        public long SaleOtherSpecAsset { get; set; }
                        public long DednOtherSpecAssetus115 { get; set; }
                        public long BalOtherthanSpecAsset { get; set; }
                    }
                    public NRISaleofForeignAssetJson NRISaleofForeignAsset { get; set; }
                    /// <summary>
                    /// Matches NRIOnSec112and115DtlsJson without SectionCode, and with
                    /// ExemptionOrDednUs54 in place of DeductionUs54F.
                    /// </summary>
                    public class SaleofAssetNAJson
                    {
                        public long FullValueConsdRecvUnqshr { get; set; }
                        public long FairMrktValueUnqshr { get; set; }
                        public long FullValueConsdSec50CA { get; set; }
                        public long FullValueConsdOthUnqshr { get; set; }
                        public long FullConsideration { get; set; }
                        public DeductSec48Json DeductSec48 { get; set; }
                        public long BalanceCG { get; set; }
                        public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }
                    }
                    public SaleofAssetNAJson SaleofAssetNA { get; set; }
                    public string UnutilizedLtcgFlag { get; set; }
                    /// <summary>
                    /// As in the short-term class, a null UnutilizedCg is dropped while the string
                    /// flag beside it is still written.
                    /// </summary>
                    [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                    public UnutilizedCgJson UnutilizedCg { get; set; }
                    /// <summary>
                    /// Mirrors the short-term deemed and pass-through fields, with long-term rate
                    /// groups; each is stored on its own.
                    /// </summary>
                    public long AmtDeemedLtcg { get; set; }
                    public long TotalAmtDeemedLtcg { get; set; }
                    public long PassThrIncNatureLTCG { get; set; }
                    public long PassThrIncNatureLTCGUs112A { get; set; }
                    public long PassThrIncNatureLTCG10Per { get; set; }
                    public long PassThrIncNatureLTCG20Per { get; set; }
                    [JsonProperty(
NullValueHandling = NullValueHandling.Ignore)]
                    public NRICgDTAAJson NRICgDTAA { get; set; }
                    public long TotalAmtNotTaxUsDTAALtcg { get; set; }
                    public long TotalAmtTaxUsDTAALtcg { get; set; }
                    /// <summary>
                    /// Caller-set long-term total; it is not recomputed from the members above.
                    /// </summary>
                    public long TotalLTCG { get; set; }
                }
                /// <summary>
                /// Groups the claim lists by section. Each list is dropped from the output when
                /// null, so a claim type with no rows disappears when its list is null, while an
                /// empty list is still written as [].
                /// </summary>
                public class DeducClaimInfoJson
                {
                    public class DeducClaimDtlsUs54Json
                    {
                        /// <summary>
                        /// Dates are plain strings; nothing here parses or checks their format, so
                        /// the JSON carries exactly the text the caller set.
                        /// </summary>
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54Json> DeducClaimDtlsUs54 { get; set; }
                    /// <summary>
                    /// The 54 and 54F row classes have identical members, as do 54G and 54GA, and
                    /// 54EC and 115F; each pair is still kept as separate types.
                    /// </summary>
                    public class DeducClaimDtlsUs54BJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAgriLand { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54BJson> DeducClaimDtlsUs54B { get; set; }
                    public class DeducClaimDtlsUs54DJson
                    {
                        /// <summary>
                        /// This row starts with DateofAcquisition rather than DateofTransfer, so
                        /// its first key differs from the other claim rows.
                        /// </summary>
                        public string DateofAcquisition { get; set; }
                        public long CostofNewLandBuilding { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54DJson> DeducClaimDtlsUs54D { get; set; }
                    public class DeducClaimDtlsUs54ECJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }
                    public class DeducClaimDtlsUs54FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewResHouse { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54FJson> DeducClaimDtlsUs54F { get; set; }
                    public class DeducClaimDtlsUs54GJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }
                    public class DeducClaimDtlsUs54GAJson
                    {
                        public string DateofTransfer { get; set; }
                        public long CostofNewAsset { get; set; }
                        public string DateofPurchase { get; set; }
                        public long AmtDeposited { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }
                    public class DeducClaimDtlsUs115FJson
                    {
                        public string DateofTransfer { get; set; }
                        public long AmtInvested { get; set; }
                        public string DateofInvestment { get; set; }
                        public long AmtDeducted { get; set; }
                    }
                    [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                    public List<DeducClaimDtlsUs115FJson> DeducClaimDtlsUs115F { get; set; }
                    /// <summary>
                    /// Stored total; the claim lists above are not summed into it here.
                    /// </summary>
                    public long TotDeductClaim { get; set; }

                    /// <summary>
                    /// Has no Ignore attribute; whether it is written is decided by
                    /// ShouldSerializeDeductPAN instead.
                    /// </summary>
                    public string DeductPAN { get; set; }

                    /// <summary>
                    /// Json.NET calls a public bool method named ShouldSerialize plus the property
                    /// name before writing that property, and a false result omits it. Null or ""
                    /// gives false, so the key is left out. Any other string, even a single space,
                    /// gives true and is written. The method plays no part when reading JSON.
                    /// </summary>
                    public bool ShouldSerializeDeductPAN()
                    {
                        if (string.IsNullOrEmpty(DeductPAN))
                            return false;
                        else
                            return true;
                    }

                }
                public partial class CurrYrLossesJson
                {
                    /// <summary>
                    /// Each member is a separate object for one rate group, from InLossSetOff
                    /// through LossRemainSetOff; none carries an Ignore attribute, so null members
                    /// follow the serializer's settings.
                    /// </summary>
                    public InLossSetOffJson InLossSetOff { get; set; }
                    public InStcg15PerJson InStcg15Per { get; set; }
                    public InStcg30PerJson InStcg30Per { get; set; }
                    public InStcgAppRateJson InStcgAppRate { get; set; }
                    public InStcgDTAARateJson InStcgDTAARate { get; set; }
                    public InLtcg10PerJson InLtcg10Per { get; set; }
                    public InLtcg20PerJson InLtcg20Per { get; set; }
                    public InLtcgDTAARateJson InLtcgDTAARate { get; set; }
                    public TotLossSetOffJson TotLossSetOff { get; set; }
                    public LossRemainSetOffJson LossRemainSetOff { get; set; }
                }

                /// <summary>Short Term Capital Gain</summary>
                public ShortTermCapGainFor23JSon ShortTermCapGainFor23 { get; set; }

                /// <summary>Long Term Capital Gain</summary>
                public LongTermCapGain23Json LongTermCapGain23 { get; set; }

                /// <summary>Total Net Capital Gain (STCG+LTCG)</summary>
                public long TotScheduleCGFor23 { get; set; }

                /// <summary>
                /// Dropped from the output when null, so JSON without claims can omit
                /// DeducClaimInfo entirely; CurrYrLosses below has no such attribute.
                /// </summary>
                [JsonProperty(
        NullValueHandling = NullValueHandling.Ignore)]
                public DeducClaimInfoJson DeducClaimInfo { get; set; }
                public CurrYrLossesJson CurrYrLosses { get; set; }

                /// <summary>Short/Long term Capital Gain - Accrual Basis or Receipt Basis</summary>
                public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
            }
        }
    }
}
