/*
 * Declares nested classes that Newtonsoft.Json maps to and from the Summaryfromdeprschcg,
 * ScheduleESR and ScheduleCG parts of a JSON document. They hold values only; the sole logic is
 * two ShouldSerialize methods. A serializer walks down from SummaryfromdeprschcgJSon,
 * ScheduleESRJson or ScheduleCGJson through the nested classes, writing each public property under
 * its own spelling under the default contract resolver. Every numeric field is an Int64, so under
 * default settings it is written even when 0, and a field missing from the input reads back as 0.
 * Reference-typed members are left out when null only where a JsonProperty attribute sets
 * NullValueHandling.Ignore; the rest are written as JSON null.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
  public partial class ITR5U_25MainJson
  {
    public partial class ITRJson
    {
      public partial class ITR5Json
      {
        #region Summaryfromdeprschcg
        /// <summary>
        /// No member here is computed from another: TotalDepreciation is stored exactly as
        /// assigned, so whoever fills this object must keep it consistent with the other five.
        /// Neither nested property carries a NullValueHandling attribute, so leaving
        /// PlantMachinerySummaryCG or BuildingSummaryCG unset writes that key as JSON null rather
        /// than omitting it. The JSON keys keep the property spelling with a capital CG, which
        /// differs from the class names ending in cgJSon.
        /// </summary>
        public class SummaryfromdeprschcgJSon
        {

          /// <summary>
          /// PlantMachinerySummaryCg
          /// </summary>		
          public PlantmachinerysummarycgJSon PlantMachinerySummaryCG { get; set; }

          /// <summary>
          /// BuildingSummaryCg
          /// </summary>		
          public BuildingsummarycgJSon BuildingSummaryCG { get; set; }

          /// <summary>
          /// FurnitureSummary
          /// </summary>			
          public Int64 FurnitureSummary { get; set; }

          /// <summary>
          /// IntangibleAssetSummary
          /// </summary>			
          public Int64 IntangibleAssetSummary { get; set; }

          /// <summary>
          /// ShipsSummary
          /// </summary>			
          public Int64 ShipsSummary { get; set; }

          /// <summary>
          /// TotalDepreciation
          /// </summary>			
          public Int64 TotalDepreciation { get; set; }
        }
        /// <summary>
        /// Holds four block amounts and a total as plain Int64 values, each written even when 0.
        /// TotPlntMach is not derived from the blocks. For example, assigning 100, 200, 0 and 50 to
        /// the 15, 30, 40 and 45 percent fields leaves TotPlntMach at 0 until it is set explicitly.
        /// </summary>
        public class PlantmachinerysummarycgJSon
        {

          /// <summary>
          /// DeprBlockTot15Percent
          /// </summary>			
          public Int64 DeprBlockTot15Percent { get; set; }

          /// <summary>
          /// DeprBlockTot30Percent
          /// </summary>			
          public Int64 DeprBlockTot30Percent { get; set; }

          /// <summary>
          /// DeprBlockTot40Percent
          /// </summary>			
          public Int64 DeprBlockTot40Percent { get; set; }

          /// <summary>
          /// DeprBlockTot45Percent
          /// </summary>			
          public Int64 DeprBlockTot45Percent { get; set; }

          /// <summary>
          /// TotPlntMach
          /// </summary>			
          public Int64 TotPlntMach { get; set; }
        }
        /// <summary>
        /// Same pattern as the plant class, with three block amounts and TotBuildng. The key
        /// DeprBlockTot40Percent also appears in PlantmachinerysummarycgJSon, so in JSON the two
        /// are told apart only by their parent key. TotBuildng is not summed here; it keeps
        /// whatever value is assigned, or 0.
        /// </summary>
        public class BuildingsummarycgJSon
        {

          /// <summary>
          /// DeprBlockTot5Percent
          /// </summary>			
          public Int64 DeprBlockTot5Percent { get; set; }

          /// <summary>
          /// DeprBlockTot10Percent
          /// </summary>			
          public Int64 DeprBlockTot10Percent { get; set; }

          /// <summary>
          /// DeprBlockTot40Percent
          /// </summary>			
          public Int64 DeprBlockTot40Percent { get; set; }

          /// <summary>
          /// TotBuildng
          /// </summary>			
          public Int64 TotBuildng { get; set; }
        }
        #endregion

        #region ScheduleESR
        /// <summary>
        /// Its only member is DeductionUs35, whose type is nested inside this class, so outside
        /// code names it ScheduleESRJson.DeductionUs35JSon. Without an attribute, an unset
        /// DeductionUs35 is written as JSON null.
        /// </summary>
        public class ScheduleESRJson
        {
          /// <summary>
          /// DeductionUs35
          /// </summary>
          public DeductionUs35JSon DeductionUs35 { get; set; }
          /// <summary>
          /// Each of the ten properties has its own wrapper type, and each wrapper holds one
          /// Deductus35JSon under the key DeductUs35. The JSON therefore nests three levels deep,
          /// for example "Section35_1_i": {"DeductUs35": {"AmtDebPL": 0, ...}}. A new instance
          /// starts with all ten null, so filling one entry means creating both the wrapper and its
          /// Deductus35JSon. The keys use the property spelling with lower-case roman suffixes, not
          /// the capitalised class names. TotUs35 is not computed from the nine section entries.
          /// </summary>
          public class DeductionUs35JSon
          {
            /// <summary>
            /// Section35_1_i
            /// </summary>
            public Section35_1_IJSon Section35_1_i { get; set; }
            /// <summary>
            /// Section35_1_ii
            /// </summary>
            public Section35_1_IiJSon Section35_1_ii { get; set; }
            /// <summary>
            /// Section35_1_iia
            /// </summary>
            public Section35_1_IiaJSon Section35_1_iia { get; set; }
            /// <summary>
            /// Section35_1_iii
            /// </summary>
            public Section35_1_IiiJSon Section35_1_iii { get; set; }
            /// <summary>
            /// Section35_1_iv
            /// </summary>
            public Section35_1_IvJSon Section35_1_iv { get; set; }
            /// <summary>
            /// Section35_2AA
            /// </summary>
            public Section35_2AAJSon Section35_2AA { get; set; }
            /// <summary>
            /// Section35_2AB
            /// </summary>
            public Section35_2ABJSon Section35_2AB { get; set; }
            /// <summary>
            /// Section35_CCC
            /// </summary>
            public Section35_CCCJSon Section35_CCC { get; set; }
            /// <summary>
            /// Section35_CCD
            /// </summary>
            public Section35_CCDJSon Section35_CCD { get; set; }

            /// <summary>
            /// TotUs35
            /// </summary>
            public Totus35JSon TotUs35 { get; set; }

            /// <summary>
            /// Wraps a single Deductus35JSon. The fully qualified type name points at the class
            /// declared directly in ITR5Json, so all ten wrappers share that one three-amount
            /// shape.
            /// </summary>
            public class Section35_1_IJSon
            {
              /// <summary>
              /// DeductUs35
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.Deductus35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// Has the same single member as Section35_1_IJSon but is a separate type, so an
            /// instance of one cannot be assigned to the other's property. To move an entry, build
            /// the target wrapper and assign the DeductUs35 reference to it.
            /// </summary>
            public class Section35_1_IiJSon
            {
              /// <summary>
              /// DeductUs35
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.Deductus35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// A freshly constructed instance has DeductUs35 null. No NullValueHandling attribute
            /// is set here, so under default settings the output then contains "DeductUs35": null.
            /// </summary>
            public class Section35_1_IiaJSon
            {
              /// <summary>
              /// DeductUs35
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.Deductus35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// Serialized under the parent key Section35_1_iii as an object whose only key is
            /// DeductUs35.
            /// </summary>
            public class Section35_1_IiiJSon
            {
              /// <summary>
              /// DeductUs35
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.Deductus35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// Because the inner Deductus35JSon is a class, assigning the same instance to this
            /// wrapper and to another shares it by reference. A change made through one path then
            /// shows in both.
            /// </summary>
            public class Section35_1_IvJSon
            {
              /// <summary>
              /// DeductUs35
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.Deductus35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// Serialized under Section35_2AA. The class name and the property name match apart
            /// from the JSon suffix.
            /// </summary>
            public class Section35_2AAJSon
            {
              /// <summary>
              /// DeductUs35
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.Deductus35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// Serialized under Section35_2AB with the same single-member shape as the other
            /// wrappers.
            /// </summary>
            public class Section35_2ABJSon
            {
              /// <summary>
              /// DeductUs35
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.Deductus35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// The parent key is Section35_CCC, with no middle number, unlike the Section35_1_
            /// entries.
            /// </summary>
            public class Section35_CCCJSon
            {
              /// <summary>
              /// DeductUs35
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.Deductus35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// Serialized under Section35_CCD. An unset DeductUs35 appears as JSON null inside it.
            /// </summary>
            public class Section35_CCDJSon
            {
              /// <summary>
              /// DeductUs35
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.Deductus35JSon DeductUs35 { get; set; }
            }
            /// <summary>
            /// Holds the TotUs35 amounts in the same three-field shape as the section entries.
            /// Neither this class nor its parent adds the sections up. For example, two sections
            /// with AmtDebPL 10 and 20 leave TotUs35.DeductUs35.AmtDebPL untouched until the caller
            /// assigns it.
            /// </summary>
            public class Totus35JSon
            {
              /// <summary>
              /// DeductUs35
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.Deductus35JSon DeductUs35 { get; set; }
            }
          }
        }
        /// <summary>
        /// Declared at ITR5Json level rather than inside ScheduleESRJson, so the wrappers reach it
        /// by its full name. All three amounts default to 0 and are always written under default
        /// settings. ExcessAmtOverDebPL is not derived: with AmtDebPL 100 and AmtUs35Allowable 150
        /// it stays 0 unless assigned.
        /// </summary>
        public class Deductus35JSon
        {
          /// <summary>
          /// AmtDebPL
          /// </summary>			
          public Int64 AmtDebPL { get; set; }

          /// <summary>
          /// AmtUs35Allowable
          /// </summary>			
          public Int64 AmtUs35Allowable { get; set; }

          /// <summary>
          /// ExcessAmtOverDebPL
          /// </summary>			
          public Int64 ExcessAmtOverDebPL { get; set; }
        }
        #endregion

        #region ScheduleCG
        public partial class ScheduleCGJson
        {

          /// <summary>
          /// ShortTermCapGain
          /// </summary>
          public ShortTermCapGainJSon ShortTermCapGain { get; set; }
          /// <summary>
          /// Mixes nested objects, one list, a string flag and Int64 totals. Only SaleofLandBuild,
          /// UnutilizedCg, NRICgDTAA and CapitalLossBuyBackShares are dropped from output when
          /// null. SlumpSaleInStcg, EquityMFonSTT, NRITransacSec48Dtl and NRISecur115AD are written
          /// as null when unset, and so is SaleOnOtherAssets. TotalSTCG and the
          /// PassThrIncNatureSTCG rate fields are stored values; nothing here adds them up.
          /// </summary>
          public class ShortTermCapGainJSon
          {
            /// <summary>
            /// SaleofLandBuild
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public SaleofLandBuildJson SaleofLandBuild { get; set; }
            /// <summary>
            /// A container for the row list. The parent omits this whole object when it is null. An
            /// unset list inside it has no attribute, so it is written as "SaleofLandBuildDtls":
            /// null, while an empty list is written as [].
            /// </summary>
            public class SaleofLandBuildJson
            {
              /// <summary>
              /// SaleofLandBuildDtls
              /// </summary>
              public List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }
              /// <summary>
              /// One element of the land and building list. Dates are kept as strings with no
              /// parsing or format check, so any text passes through unchanged. TotalDedn, Balance
              /// and CapgainonAssets are not computed: AquisitCost 500, ImproveCost 100 and
              /// ExpOnTrans 20 leave TotalDedn at 0 until it is set. ExemptionOrDednUs54 and
              /// TrnsfImmblPrprty are written as null when unset.
              /// </summary>
              public class SaleofLandBuildDtlsJson
              {

                /// <summary>
                /// DateofPurchase
                /// </summary>				
                public string DateofPurchase { get; set; }
                /// <summary>
                /// Newtonsoft.Json calls a public method named ShouldSerialize plus the property
                /// name before writing that property, and skips the property when the method
                /// returns false. The expression equals !string.IsNullOrEmpty(DateofPurchase). Both
                /// null and "" are omitted, but " " is still written. Deserialization ignores this
                /// method.
                /// </summary>
                public bool ShouldSerializeDateofPurchase() => string.IsNullOrEmpty(DateofPurchase) ? false : true;
                /// <summary>
                /// DateofSale
                /// </summary>				
                public string DateofSale { get; set; }
                /// <summary>
                /// Works like the purchase-date check, and the two checks are independent. A row
                /// with DateofPurchase "x" and DateofSale "" writes only the DateofPurchase key.
                /// </summary>
                public bool ShouldSerializeDateofSale() => string.IsNullOrEmpty(DateofSale) ? false : true;
                /// <summary>
                /// FullConsideration
                /// </summary>				
                public Int64 FullConsideration { get; set; }

                /// <summary>
                /// PropertyValuation
                /// </summary>				
                public Int64 PropertyValuation { get; set; }

                /// <summary>
                /// FullConsideration50C
                /// </summary>				
                public Int64 FullConsideration50C { get; set; }

                /// <summary>
                /// Reduction48iii
                /// </summary>				
                public Int64 Reduction48iii { get; set; }

                /// <summary>
                /// AquisitCost
                /// </summary>				
                public Int64 AquisitCost { get; set; }

                /// <summary>
                /// ImproveCost
                /// </summary>				
                public Int64 ImproveCost { get; set; }

                /// <summary>
                /// ExpOnTrans
                /// </summary>				
                public Int64 ExpOnTrans { get; set; }

                /// <summary>
                /// TotalDedn
                /// </summary>				
                public Int64 TotalDedn { get; set; }

                /// <summary>
                /// Balance
                /// </summary>				
                public Int64 Balance { get; set; }

                /// <summary>
                /// ExemptionOrDednUs54
                /// </summary>
                public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

                /// <summary>
                /// CapgainonAssets
                /// </summary>				
                public Int64 CapgainonAssets { get; set; }

                /// <summary>
                /// TrnsfImmblPrprty
                /// </summary>
                public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }

              }
            }

            /// <summary>
            /// SlumpSaleInStcg
            /// </summary>
            public SlumpSaleInStcgJson SlumpSaleInStcg { get; set; }
            /// <summary>
            /// Five Int64 values, each written even when 0. CapgainonAssets is not derived from
            /// FullConsideration and NetWorthOfDivision: values of 1000 and 600 leave it at 0 until
            /// assigned.
            /// </summary>
            public class SlumpSaleInStcgJson
            {

              /// <summary>
              /// FMV11UAEii
              /// </summary>				
              public Int64 FMV11UAEii { get; set; }

              /// <summary>
              /// FMV11UAEiii
              /// </summary>				
              public Int64 FMV11UAEiii { get; set; }

              /// <summary>
              /// FullConsideration
              /// </summary>				
              public Int64 FullConsideration { get; set; }

              /// <summary>
              /// NetWorthOfDivision
              /// </summary>				
              public Int64 NetWorthOfDivision { get; set; }

              /// <summary>
              /// CapgainonAssets
              /// </summary>				
              public Int64 CapgainonAssets { get; set; }
            }

            /// <summary>
            /// EquityMFonSTT
            /// </summary>
            public List<EquityMFonSTTJson> EquityMFonSTT { get; set; }
            /// <summary>
            /// One element of the EquityMFonSTT list. Both detail members use
            /// EquityOrUnitSec94TypeMFonSTTJson, but only EquityMFonSTTDtls is omitted when null.
            /// EquityMFonSTTDtls_BE has no attribute, so it is written as null when unset.
            /// MFSectionCode is free text with no check and is written as null when unset.
            /// </summary>
            public class EquityMFonSTTJson
            {
              /// <summary>
              /// EquityMFonSTTDtls
              /// </summary>
              [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
              public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls { get; set; }


              /// <summary>
              /// MFSectionCode
              /// </summary>			
              public string MFSectionCode { get; set; }


              /// <summary>
              /// EquityMFonSTTDtls_BE
              /// </summary>
              public EquityOrUnitSec94TypeMFonSTTJson EquityMFonSTTDtls_BE { get; set; }


              /// <summary>
              /// TotalCapGainonassets
              /// </summary>			
              public Int64 TotalCapGainonassets { get; set; }
            }

            /// <summary>
            /// NRITransacSec48Dtl
            /// </summary>
            public NRITransacSec48DtlJson NRITransacSec48Dtl { get; set; }
            /// <summary>
            /// Four Int64 amounts with no relation enforced between them. NRItaxSTTPaid is not the
            /// sum of the TransferBE and TransferAE fields; each keeps its own assigned value.
            /// </summary>
            public class NRITransacSec48DtlJson
            {

              /// <summary>
              /// NRItaxSTTPaid
              /// </summary>				
              public Int64 NRItaxSTTPaid { get; set; }

              /// <summary>
              /// NRItaxSTTPaidTransferBE
              /// </summary>				
              public Int64 NRItaxSTTPaidTransferBE { get; set; }

              /// <summary>
              /// NRItaxSTTPaidTransferAE
              /// </summary>				
              public Int64 NRItaxSTTPaidTransferAE { get; set; }

              /// <summary>
              /// NRItaxSTTNotPaid
              /// </summary>				
              public Int64 NRItaxSTTNotPaid { get; set; }
            }

            /// <summary>
            /// NRISecur115AD
            /// </summary>
            public NRISecur115ADJson NRISecur115AD { get; set; }
            /// <summary>
            /// The full-consideration fields, BalanceCG, LossSec94of7Or94of8 and CapgainonAssets
            /// are all stored values; none is derived from another here. DeductSec48 uses the fully
            /// qualified ITR5Json.DeductSec48Json and is written as null when unset.
            /// </summary>
            public class NRISecur115ADJson
            {

              /// <summary>
              /// FullValueConsdRecvUnqshr
              /// </summary>				
              public Int64 FullValueConsdRecvUnqshr { get; set; }

              /// <summary>
              /// FairMrktValueUnqshr
              /// </summary>				
              public Int64 FairMrktValueUnqshr { get; set; }

              /// <summary>
              /// FullValueConsdSec50CA
              /// </summary>				
              public Int64 FullValueConsdSec50CA { get; set; }

              /// <summary>
              /// FullValueConsdOthUnqshr
              /// </summary>				
              public Int64 FullValueConsdOthUnqshr { get; set; }

              /// <summary>
              /// FullConsideration
              /// </summary>				
              public Int64 FullConsideration { get; set; }

              /// <summary>
              /// DeductSec48
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.DeductSec48Json DeductSec48 { get; set; }

              /// <summary>
              /// BalanceCG
              /// </summary>				
              public Int64 BalanceCG { get; set; }

              /// <summary>
              /// LossSec94of7Or94of8
              /// </summary>				
              public Int64 LossSec94of7Or94of8 { get; set; }

              /// <summary>
              /// CapgainonAssets
              /// </summary>				
              public Int64 CapgainonAssets { get; set; }
            }

            /// <summary>
            /// SaleOnOtherAssets
            /// </summary>
            public SaleOnOtherAssetsJson SaleOnOtherAssets { get; set; }
            /// <summary>
            /// Has every member of NRISecur115ADJson plus DeemedSTCGDeprAsset and
            /// ExemptionOrDednUs54. The two classes share no base type, so code that fills or reads
            /// both must handle each one on its own. CapgainonAssets is not computed from BalanceCG
            /// or the deduction.
            /// </summary>
            public class SaleOnOtherAssetsJson
            {

              /// <summary>
              /// FullValueConsdRecvUnqshr
              /// </summary>				
              public Int64 FullValueConsdRecvUnqshr { get; set; }

              /// <summary>
              /// FairMrktValueUnqshr
              /// </summary>				
              public Int64 FairMrktValueUnqshr { get; set; }

              /// <summary>
              /// FullValueConsdSec50CA
              /// </summary>				
              public Int64 FullValueConsdSec50CA { get; set; }

              /// <summary>
              /// FullValueConsdOthUnqshr
              /// </summary>				
              public Int64 FullValueConsdOthUnqshr { get; set; }

              /// <summary>
              /// FullConsideration
              /// </summary>				
              public Int64 FullConsideration { get; set; }

              /// <summary>
              /// DeductSec48
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.DeductSec48Json DeductSec48 { get; set; }

              /// <summary>
              /// BalanceCG
              /// </summary>				
              public Int64 BalanceCG { get; set; }

              /// <summary>
              /// LossSec94of7Or94of8
              /// </summary>				
              public Int64 LossSec94of7Or94of8 { get; set; }

              /// <summary>
              /// DeemedSTCGDeprAsset
              /// </summary>				
              public Int64 DeemedSTCGDeprAsset { get; set; }

              /// <summary>
              /// ExemptionOrDednUs54
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

              /// <summary>
              /// CapgainonAssets
              /// </summary>				
              public Int64 CapgainonAssets { get; set; }
            }

            /// <summary>
            /// UnutilizedStcgFlag
            /// </summary>			
            public string UnutilizedStcgFlag { get; set; }

            /// <summary>
            /// UnutilizedCg
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public UnutilizedCgJson UnutilizedCg { get; set; }

            /// <summary>
            /// AmtDeemedStcg
            /// </summary>			
            public Int64 AmtDeemedStcg { get; set; }

            /// <summary>
            /// AmtDeemedStcg45iv
            /// </summary>			
            public Int64 AmtDeemedStcg45iv { get; set; }

            /// <summary>
            /// TotalAmtDeemedStcg
            /// </summary>			
            public Int64 TotalAmtDeemedStcg { get; set; }

            /// <summary>
            /// PassThrIncNatureSTCG
            /// </summary>			
            public Int64 PassThrIncNatureSTCG { get; set; }

            /// <summary>
            /// PassThrIncNatureSTCG15Per
            /// </summary>			
            public Int64 PassThrIncNatureSTCG15Per { get; set; }

            /// <summary>
            /// PassThrIncNatureSTCG20Per
            /// </summary>			
            public Int64 PassThrIncNatureSTCG20Per { get; set; }

            /// <summary>
            /// PassThrIncNatureSTCG30Per
            /// </summary>			
            public Int64 PassThrIncNatureSTCG30Per { get; set; }

            /// <summary>
            /// PassThrIncNatureSTCGAppRate
            /// </summary>			
            public Int64 PassThrIncNatureSTCGAppRate { get; set; }

            /// <summary>
            /// NRICgDTAA
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public NRICgDTAAJson NRICgDTAA { get; set; }

            /// <summary>
            /// TotalAmtNotTaxUsDTAAStcg
            /// </summary>			
            public Int64 TotalAmtNotTaxUsDTAAStcg { get; set; }

            /// <summary>
            /// TotalAmtTaxUsDTAAStcg
            /// </summary>			
            public Int64 TotalAmtTaxUsDTAAStcg { get; set; }

            /// <summary>
            /// TotalSTCG
            /// </summary>			
            public Int64 TotalSTCG { get; set; }

            /// <summary>
            /// CapitalLossBuyBackShares
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
            /// <summary>
            /// The short-term buy-back loss block. The parent drops it from output when null.
            /// TotalCapitalLossBuyBackShares is not summed from the list: entries of 100 and 50
            /// leave it at 0 until set. An unset list inside is written as null.
            /// </summary>
            public class CapitalLossBuyBackSharesJson
            {

              /// <summary>
              /// TotalCapitalLossBuyBackShares
              /// </summary>			
              public Int64 TotalCapitalLossBuyBackShares { get; set; }

              /// <summary>
              /// CapitalLossBuyBackSharesDtls
              /// </summary>
              public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
            }
            /// <summary>
            /// A single buy-back row. Rate is a string with no parsing or range check, and Amount
            /// is an Int64 written even when 0.
            /// </summary>
            public class CapitalLossBuyBackSharesDtlsJson
            {

              /// <summary>
              /// Rate
              /// </summary>				
              public string Rate { get; set; }

              /// <summary>
              /// Amount
              /// </summary>				
              public Int64 Amount { get; set; }
            }
          }

          /// <summary>
          /// LongTermCapGain
          /// </summary>
          public LongTermCapGainJson LongTermCapGain { get; set; }
          public partial class LongTermCapGainJson
          {

            /// <summary>
            /// SaleofLandBuild
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public SaleofLandBuildJson SaleofLandBuild { get; set; }

            /// <summary>
            /// SlumpSaleInLtcgDtls
            /// </summary>
            public SlumpSaleInLtcgDtlsJson SlumpSaleInLtcgDtls { get; set; }
            /// <summary>
            /// Groups the two slump-sale variants with a total. CapgainonAssets_TOTSlump is stored
            /// as assigned: a _BE gain of 300 and another of 200 leave it at 0 until the caller
            /// sets it. Either variant left unset is written as null.
            /// </summary>
            public class SlumpSaleInLtcgDtlsJson
            {

              /// <summary>
              /// SlumpSaleInLtcg_BE
              /// </summary>
              public SlumpSaleInLtcg_BEJson SlumpSaleInLtcg_BE { get; set; }

              /// <summary>
              /// SlumpSaleInLtcg
              /// </summary>
              public SlumpSaleInLtcgJson SlumpSaleInLtcg { get; set; }

              /// <summary>
              /// CapgainonAssets_TOTSlump
              /// </summary>				
              public Int64 CapgainonAssets_TOTSlump { get; set; }
            }
            /// <summary>
            /// Has the same members as SlumpSaleInLtcgJson except the last, CapgainonAssets_BE, so
            /// the JSON keys differ only in that field. The classes share no base type, so copying
            /// between them is field by field.
            /// </summary>
            public class SlumpSaleInLtcg_BEJson
            {

              /// <summary>
              /// FMV11UAEii
              /// </summary>				
              public Int64 FMV11UAEii { get; set; }

              /// <summary>
              /// FMV11UAEiii
              /// </summary>				
              public Int64 FMV11UAEiii { get; set; }

              /// <summary>
              /// FullConsideration
              /// </summary>				
              public Int64 FullConsideration { get; set; }

              /// <summary>
              /// NetWorthOfDivision
              /// </summary>				
              public Int64 NetWorthOfDivision { get; set; }

              /// <summary>
              /// SlumpBalance
              /// </summary>				
              public Int64 SlumpBalance { get; set; }

              /// <summary>
              /// DeductionUnderSec54
              /// </summary>				
              public Int64 DeductionUnderSec54 { get; set; }

              /// <summary>
              /// CapgainonAssets_BE
              /// </summary>				
              public Int64 CapgainonAssets_BE { get; set; }
            }
            /// <summary>
            /// The non-_BE slump variant. SlumpBalance, DeductionUnderSec54 and CapgainonAssets are
            /// separate stored values; setting the first two does not change CapgainonAssets.
            /// </summary>
            public class SlumpSaleInLtcgJson
            {

              /// <summary>
              /// FMV11UAEii
              /// </summary>				
              public Int64 FMV11UAEii { get; set; }

              /// <summary>
              /// FMV11UAEiii
              /// </summary>				
              public Int64 FMV11UAEiii { get; set; }

              /// <summary>
              /// FullConsideration
              /// </summary>				
              public Int64 FullConsideration { get; set; }

              /// <summary>
              /// NetWorthOfDivision
              /// </summary>				
              public Int64 NetWorthOfDivision { get; set; }

              /// <summary>
              /// SlumpBalance
              /// </summary>				
              public Int64 SlumpBalance { get; set; }

              /// <summary>
              /// DeductionUnderSec54
              /// </summary>				
              public Int64 DeductionUnderSec54 { get; set; }

              /// <summary>
              /// CapgainonAssets
              /// </summary>				
              public Int64 CapgainonAssets { get; set; }
            }

            /// <summary>
            /// SaleofBondsDebntr
            /// </summary>
            public SaleofBondsDebntrJson SaleofBondsDebntr { get; set; }
            /// <summary>
            /// Three members. DeductSec48 uses the fully qualified ITR5Json.DeductSec48Json and is
            /// written as null when unset. BalanceCG is not derived from FullConsideration or the
            /// deduction.
            /// </summary>
            public class SaleofBondsDebntrJson
            {

              /// <summary>
              /// FullConsideration
              /// </summary>				
              public Int64 FullConsideration { get; set; }

              /// <summary>
              /// DeductSec48
              /// </summary>
              public ITR5U_25MainJson.ITRJson.ITR5Json.DeductSec48Json DeductSec48 { get; set; }

              /// <summary>
              /// BalanceCG
              /// </summary>				
              public Int64 BalanceCG { get; set; }
            }

            /// <summary>
            /// Proviso112Applicable
            /// </summary>
            public Proviso112ApplicableJson Proviso112Applicable { get; set; }
            /// <summary>
            /// Pairs a free-text section code with two detail objects. Only the _BE detail is
            /// omitted when null; Proviso112Applicabledtls is written as null when unset. The _BE
            /// detail uses DeductSec48_BEJson, while the plain detail uses DeductSec48Json, so
            /// their deduction shapes differ.
            /// </summary>
            public class Proviso112ApplicableJson
            {

              /// <summary>
              /// Proviso112SectionCode
              /// </summary>			
              public string Proviso112SectionCode { get; set; }

              /// <summary>
              /// Proviso112Applicabledtls_BE
              /// </summary>
              [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
              public Proviso112Applicabledtls_BEJson Proviso112Applicabledtls_BE { get; set; }
              /// <summary>
              /// The tax and excess fields are stored, not calculated. Tax_S1121_20 of 200 and
              /// Tax_S1121P_10 of 150 leave ExcessTax at 0 until it is assigned. CapgainonAssets
              /// and CapgainonAssetsForExcess are kept as separate values.
              /// </summary>
              public class Proviso112Applicabledtls_BEJson
              {

                /// <summary>
                /// FullConsideration
                /// </summary>				
                public Int64 FullConsideration { get; set; }

                /// <summary>
                /// DeductSec48
                /// </summary>
                public DeductSec48_BEJson DeductSec48 { get; set; }

                /// <summary>
                /// CapgainonAssets
                /// </summary>				
                public Int64 CapgainonAssets { get; set; }

                /// <summary>
                /// CapgainonAssetsForExcess
                /// </summary>				
                public Int64 CapgainonAssetsForExcess { get; set; }

                /// <summary>
                /// Tax_S1121_20
                /// </summary>				
                public Int64 Tax_S1121_20 { get; set; }

                /// <summary>
                /// Tax_S1121P_10
                /// </summary>				
                public Int64 Tax_S1121P_10 { get; set; }

                /// <summary>
                /// ExcessTax
                /// </summary>				
                public Int64 ExcessTax { get; set; }
              }
              /// <summary>
              /// Holds both indexed and unindexed acquisition and improvement costs along with two
              /// totals. Nothing here decides which set feeds TotalDedn or TotalDednForExcess. It
              /// is nested inside Proviso112ApplicableJson, so outside code must name it through
              /// that class.
              /// </summary>
              public class DeductSec48_BEJson
              {

                /// <summary>
                /// Reduction48iii
                /// </summary>				
                public Int64 Reduction48iii { get; set; }

                /// <summary>
                /// AquisitCostIndexed
                /// </summary>				
                public Int64 AquisitCostIndexed { get; set; }

                /// <summary>
                /// AquisitCost
                /// </summary>				
                public Int64 AquisitCost { get; set; }

                /// <summary>
                /// ImproveCostIndexed
                /// </summary>				
                public Int64 ImproveCostIndexed { get; set; }

                /// <summary>
                /// ImproveCost
                /// </summary>				
                public Int64 ImproveCost { get; set; }

                /// <summary>
                /// ExpOnTrans
                /// </summary>				
                public Int64 ExpOnTrans { get; set; }

                /// <summary>
                /// TotalDedn
                /// </summary>				
                public Int64 TotalDedn { get; set; }

                /// <summary>
                /// TotalDednForExcess
                /// </summary>				
                public Int64 TotalDednForExcess { get; set; }
              }

              /// <summary>
              /// Proviso112Applicabledtls
              /// </summary>
              public Proviso112ApplicabledtlsJson Proviso112Applicabledtls { get; set; }
              /// <summary>
              /// Three members written under the parent key Proviso112Applicabledtls. DeductSec48
              /// is written as null when unset, and BalanceCG is not derived from the other two.
              /// </summary>
              public class Proviso112ApplicabledtlsJson
              {

                /// <summary>
                /// FullConsideration
                /// </summary>				
                public Int64 FullConsideration { get; set; }

                /// <summary>
                /// DeductSec48
                /// </summary>
                public DeductSec48Json DeductSec48 { get; set; }

                /// <summary>
                /// BalanceCG
                /// </summary>				
                public Int64 BalanceCG { get; set; }
              }
            }

            /// <summary>
            /// SaleOfEquityShareUs112A
            /// </summary>
            public SaleOfEquityShareUs112AJson SaleOfEquityShareUs112A { get; set; }
            /// <summary>
            /// Three Int64 gains. CapgainonAssets is not the sum of the TransferBE and TransferAE
            /// fields; all three are written as assigned.
            /// </summary>
            public class SaleOfEquityShareUs112AJson
            {

              /// <summary>
              /// CapgainonAssets
              /// </summary>				
              public Int64 CapgainonAssets { get; set; }

              /// <summary>
              /// CapgainonAssetsTransferBE
              /// </summary>				
              public Int64 CapgainonAssetsTransferBE { get; set; }

              /// <summary>
              /// CapgainonAssetsTransferAE
              /// </summary>				
              public Int64 CapgainonAssetsTransferAE { get; set; }
            }

            /// <summary>
            /// NRIProvisoSec48
            /// </summary>
            public NRIProvisoSec48Json NRIProvisoSec48 { get; set; }
            /// <summary>
            /// Four Int64 amounts. LTCGWithoutBenefitTransferBEListDb and
            /// LTCGWithoutBenefitTransferBE are distinct keys that hold separate values, and both
            /// are always written.
            /// </summary>
            public class NRIProvisoSec48Json
            {

              /// <summary>
              /// BalanceCG
              /// </summary>				
              public Int64 BalanceCG { get; set; }

              /// <summary>
              /// LTCGWithoutBenefitTransferBEListDb
              /// </summary>				
              public Int64 LTCGWithoutBenefitTransferBEListDb { get; set; }

              /// <summary>
              /// LTCGWithoutBenefitTransferBE
              /// </summary>				
              public Int64 LTCGWithoutBenefitTransferBE { get; set; }

              /// <summary>
              /// LTCGWithoutBenefitTransferAE
              /// </summary>				
              public Int64 LTCGWithoutBenefitTransferAE { get; set; }
            }

            /// <summary>
            /// NRIOnSec112and115
            /// </summary>
            public NRIOnSec112and115Json NRIOnSec112and115 { get; set; }

            /// <summary>
            /// NRISaleOfEquityShareUs112A
            /// </summary>
            public NRISaleOfEquityShareUs112AJson NRISaleOfEquityShareUs112A { get; set; }

            /// <summary>
            /// SaleofAssetNADtls
            /// </summary>
            public SaleofAssetNADtlsJson SaleofAssetNADtls { get; set; }
            /// <summary>
            /// Groups the two asset variants with a total. Neither nested object carries an
            /// attribute, so an unset one is written as null. TotalCapgainonAssets is not summed
            /// from them.
            /// </summary>
            public class SaleofAssetNADtlsJson
            {

              /// <summary>
              /// SaleofAssetNA_BE
              /// </summary>
              public SaleofAssetNA_BEJson SaleofAssetNA_BE { get; set; }

              /// <summary>
              /// SaleofAssetNA
              /// </summary>
              public SaleofAssetNAJson SaleofAssetNA { get; set; }

              /// <summary>
              /// TotalCapgainonAssets
              /// </summary>				
              public Int64 TotalCapgainonAssets { get; set; }
            }
            /// <summary>
            /// Has the same property list as SaleofAssetNAJson, so the JSON shape is identical. The
            /// two are still unrelated types. BalanceCG and CapgainonAssets are stored values here.
            /// </summary>
            public class SaleofAssetNA_BEJson
            {

              /// <summary>
              /// FullValueConsdRecvUnqshr
              /// </summary>				
              public Int64 FullValueConsdRecvUnqshr { get; set; }

              /// <summary>
              /// FairMrktValueUnqshr
              /// </summary>				
              public Int64 FairMrktValueUnqshr { get; set; }

              /// <summary>
              /// FullValueConsdSec50CA
              /// </summary>				
              public Int64 FullValueConsdSec50CA { get; set; }

              /// <summary>
              /// FullValueConsdOthUnqshr
              /// </summary>				
              public Int64 FullValueConsdOthUnqshr { get; set; }

              /// <summary>
              /// FullConsideration
              /// </summary>				
              public Int64 FullConsideration { get; set; }

              /// <summary>
              /// DeductSec48
              /// </summary>
              public DeductSec48Json DeductSec48 { get; set; }
              /// <summary>
              /// BalanceCG
              /// </summary>				
              public Int64 BalanceCG { get; set; }

              /// <summary>
              /// ExemptionOrDednUs54
              /// </summary>
              public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

              /// <summary>
              /// CapgainonAssets
              /// </summary>				
              public Int64 CapgainonAssets { get; set; }
            }
            /// <summary>
            /// The non-_BE asset variant. DeductSec48 and ExemptionOrDednUs54 are written as null
            /// when unset, and CapgainonAssets does not follow BalanceCG automatically.
            /// </summary>
            public class SaleofAssetNAJson
            {

              /// <summary>
              /// FullValueConsdRecvUnqshr
              /// </summary>				
              public Int64 FullValueConsdRecvUnqshr { get; set; }

              /// <summary>
              /// FairMrktValueUnqshr
              /// </summary>				
              public Int64 FairMrktValueUnqshr { get; set; }

              /// <summary>
              /// FullValueConsdSec50CA
              /// </summary>				
              public Int64 FullValueConsdSec50CA { get; set; }

              /// <summary>
              /// FullValueConsdOthUnqshr
              /// </summary>				
              public Int64 FullValueConsdOthUnqshr { get; set; }

              /// <summary>
              /// FullConsideration
              /// </summary>				
              public Int64 FullConsideration { get; set; }

              /// <summary>
              /// DeductSec48
              /// </summary>
              public DeductSec48Json DeductSec48 { get; set; }

              /// <summary>
              /// BalanceCG
              /// </summary>				
              public Int64 BalanceCG { get; set; }

              /// <summary>
              /// ExemptionOrDednUs54
              /// </summary>
              public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

              /// <summary>
              /// CapgainonAssets
              /// </summary>				
              public Int64 CapgainonAssets { get; set; }
            }

            /// <summary>
            /// UnutilizedLtcgFlag
            /// </summary>			
            public string UnutilizedLtcgFlag { get; set; }

            /// <summary>
            /// UnutilizedCg
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public UnutilizedCgJson UnutilizedCg { get; set; }

            /// <summary>
            /// AmtDeemedLtcg
            /// </summary>			
            public Int64 AmtDeemedLtcg { get; set; }

            /// <summary>
            /// AmtDeemedLtcg45iv
            /// </summary>			
            public Int64 AmtDeemedLtcg45iv { get; set; }

            /// <summary>
            /// AmtDeemedLtcg45ivTransferBE
            /// </summary>			
            public Int64 AmtDeemedLtcg45ivTransferBE { get; set; }

            /// <summary>
            /// AmtDeemedLtcg45ivTransferAE
            /// </summary>			
            public Int64 AmtDeemedLtcg45ivTransferAE { get; set; }

            /// <summary>
            /// TotalAmtDeemedLtcg
            /// </summary>			
            public Int64 TotalAmtDeemedLtcg { get; set; }

            /// <summary>
            /// TotalAmtDeemedLtcgTransferBE
            /// </summary>			
            public Int64 TotalAmtDeemedLtcgTransferBE { get; set; }

            /// <summary>
            /// TotalAmtDeemedLtcgTransferAE
            /// </summary>			
            public Int64 TotalAmtDeemedLtcgTransferAE { get; set; }

            /// <summary>
            /// AmtDeemedLtcgTransferBE
            /// </summary>			
            public Int64 AmtDeemedLtcgTransferBE { get; set; }

            /// <summary>
            /// AmtDeemedLtcgTransferAE
            /// </summary>			
            public Int64 AmtDeemedLtcgTransferAE { get; set; }

            /// <summary>
            /// PassThrIncNatureLTCG
            /// </summary>			
            public Int64 PassThrIncNatureLTCG { get; set; }

            /// <summary>
            /// PassThrIncNatureLTCGUs112A
            /// </summary>			
            public Int64 PassThrIncNatureLTCGUs112A { get; set; }

            /// <summary>
            /// PassThrIncNatureLTCGUs112A12_5Per
            /// </summary>			
            public Int64 PassThrIncNatureLTCGUs112A12_5Per { get; set; }

            /// <summary>
            /// PassThrIncNatureLTCG10Per
            /// </summary>			
            public Int64 PassThrIncNatureLTCG10Per { get; set; }

            /// <summary>
            /// PassThrIncNatureLTCG12_5Per
            /// </summary>			
            public Int64 PassThrIncNatureLTCG12_5Per { get; set; }

            /// <summary>
            /// PassThrIncNatureLTCG20Per
            /// </summary>			
            public Int64 PassThrIncNatureLTCG20Per { get; set; }

            /// <summary>
            /// NRICgDTAA
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public NRICgDTAAJson NRICgDTAA { get; set; }

            /// <summary>
            /// TotalAmtNotTaxUsDTAALtcg
            /// </summary>			
            public Int64 TotalAmtNotTaxUsDTAALtcg { get; set; }

            /// <summary>
            /// TotalAmtTaxUsDTAALtcg
            /// </summary>			
            public Int64 TotalAmtTaxUsDTAALtcg { get; set; }

            /// <summary>
            /// TotalLTCG
            /// </summary>			
            public Int64 TotalLTCG { get; set; }

            /// <summary>
            /// CapitalLossBuyBackShares
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public CapitalLossBuyBackSharesJson CapitalLossBuyBackShares { get; set; }
            /// <summary>
            /// Has the same name and members as the short-term class but is nested in
            /// LongTermCapGainJson, so it is a separate type. Inside this class the unqualified
            /// name resolves to this nested one, and instances cannot be assigned across the two
            /// blocks. The total is not summed from the list.
            /// </summary>
            public class CapitalLossBuyBackSharesJson
            {
              /// <summary>
              /// TotalCapitalLossBuyBackShares
              /// </summary>			
              public Int64 TotalCapitalLossBuyBackShares { get; set; }

              /// <summary>
              /// CapitalLossBuyBackSharesDtls
              /// </summary>
              public List<CapitalLossBuyBackSharesDtlsJson> CapitalLossBuyBackSharesDtls { get; set; }
            }
            /// <summary>
            /// The long-term row type that the list in the class above refers to. Rate is unparsed
            /// text, and Amount is an Int64 written even when 0.
            /// </summary>
            public class CapitalLossBuyBackSharesDtlsJson
            {
              /// <summary>
              /// Rate
              /// </summary>				
              public string Rate { get; set; }

              /// <summary>
              /// Amount
              /// </summary>				
              public Int64 Amount { get; set; }
            }
          }

          /// <summary>
          /// SumOfCGIncm
          /// </summary>			
          public Int64 SumOfCGIncm { get; set; }

          /// <summary>
          /// IncmFromVDATrnsf
          /// </summary>			
          public Int64 IncmFromVDATrnsf { get; set; }

          /// <summary>
          /// IncChargeableHeadCapGain
          /// </summary>			
          public Int64 IncChargeableHeadCapGain { get; set; }

          /// <summary>
          /// DeducClaimInfo
          /// </summary>
          [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
          public DeducClaimInfoJson DeducClaimInfo { get; set; }

          /// <summary>
          /// CurrYrLosses
          /// </summary>
          public CurrYrLossesJson CurrYrLosses { get; set; }

          /// <summary>
          /// AccruOrRecOfCG
          /// </summary>
          public AccruOrRecOfCGJson AccruOrRecOfCG { get; set; }
        }
        #endregion
      }
    }
  }
}
