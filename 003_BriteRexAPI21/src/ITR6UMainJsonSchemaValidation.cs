/*
 * Defines the object shape that Newtonsoft.Json reads and writes for the capital-gains part of a
 * return. That shape covers deduction claims, short-term and long-term gain blocks, per-sale cost
 * breakdowns and current-year loss set-off rows. The classes only hold data and compute nothing,
 * so totals such as TotalDedn, BalanceCG, TotalSTCG or TotalLTCG are serialized exactly as
 * assigned, and whoever fills them must keep them consistent with their parts. Every nested block
 * and list is marked NullValueHandling.Ignore, so an unset one is left out of the written JSON. A
 * long field has no such marking and reads back as 0 when its key is absent. No JsonProperty here
 * names a key, so each property name is the JSON key, and renaming a property changes the document
 * format.
 */
namespace BriteRex.API21
{
	public partial class ITR6UMainJson
	{
		public partial class ITRJSon
		{
			public partial class ScheduleCGJSon
			{
				public partial class DeducClaimInfoJSon
				{
					/// <summary>
					/// A list left null is dropped from the output, but an empty list is not null,
					/// so it is still written as []. Clearing a section therefore means setting it
					/// to null, not emptying it.
					/// </summary>
					[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
					public global::System.Collections.Generic.List<DeducClaimDtlsUs54ECJson> DeducClaimDtlsUs54EC { get; set; }

					/// <summary>
					/// Holds the 54G claim rows, using the nested DeducClaimDtlsUs54GJson type
					/// rather than Deducclaimdtlsus54g declared on ITRJSon.
					/// </summary>
					[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
					public global::System.Collections.Generic.List<DeducClaimDtlsUs54GJson> DeducClaimDtlsUs54G { get; set; }

					/// <summary>
					/// Holds the 54GA claim rows, typed with the nested DeducClaimDtlsUs54GAJson.
					/// </summary>
					[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
					public global::System.Collections.Generic.List<DeducClaimDtlsUs54GAJson> DeducClaimDtlsUs54GA { get; set; }

					/// <summary>
					/// Not summed from the three lists. It is written as whatever was assigned, so
					/// with rows of 40000 and 60000 it stays 0 until a caller sets 100000.
					/// </summary>
					public long TotDeductClaim { get; set; }

					/// <summary>
					/// Row type with the same fields as Deducclaimdtlsus54d further down. The two
					/// are distinct types, so one cannot be assigned where the other is expected,
					/// and a field change must be made in both to keep their JSON alike.
					/// </summary>
					public class DeducClaimDtlsUs54DJson
					{
						/// <summary>
						/// Dates are plain strings rather than DateTime, so the text passes through
						/// unparsed and no format is checked here.
						/// </summary>
						public string DateofAcquisition { get; set; }

						public long CostofNewLandBuilding { get; set; }

						public string DateofPurchase { get; set; }

						public long AmtDeposited { get; set; }

						public long AmtDeducted { get; set; }
					}

					/// <summary>
					/// Differs from the 54G-style rows: it records an investment amount and date
					/// instead of asset cost, purchase date and deposit.
					/// </summary>
					public class DeducClaimDtlsUs54ECJson
					{
						public string DateofTransfer { get; set; }

						public long AmtInvested { get; set; }

						public string DateofInvestment { get; set; }

						public long AmtDeducted { get; set; }
					}

					/// <summary>
					/// Same five fields as DeducClaimDtlsUs54GAJson, yet a separate type, so the
					/// two lists cannot share row objects.
					/// </summary>
					public class DeducClaimDtlsUs54GJson
					{
						public string DateofTransfer { get; set; }

						public long CostofNewAsset { get; set; }

						public string DateofPurchase { get; set; }

						public long AmtDeposited { get; set; }

						public long AmtDeducted { get; set; }
					}

					/// <summary>
					/// Mirrors DeducClaimDtlsUs54GJson field for field. It is kept as its own type
					/// so the 54GA list is typed separately.
					/// </summary>
					public class DeducClaimDtlsUs54GAJson
					{
						public string DateofTransfer { get; set; }

						public long CostofNewAsset { get; set; }

						public string DateofPurchase { get; set; }

						public long AmtDeposited { get; set; }

						public long AmtDeducted { get; set; }
					}
				}
			}

			/// <summary>
			/// Groups the short-term gain sources, each an optional block, followed by deemed,
			/// pass-through and treaty amounts and the overall TotalSTCG.
			/// </summary>
			public class ShortTermCapGainJSon
			{
				/// <summary>
				/// Resolves to the SaleofLandBuildJson nested in this class, whose rows have no
				/// indexed-cost field.
				/// </summary>
				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public SaleofLandBuildJson SaleofLandBuild { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public SlumpSaleInStcgJSon SlumpSaleInStcg { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public global::System.Collections.Generic.List<EquityMFonSTTJSon> EquityMFonSTT { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public NRITransacSec48DtlJSon NRITransacSec48Dtl { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public NRISecur115ADJSon NRISecur115AD { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public SaleOnOtherAssetsJSon SaleOnOtherAssets { get; set; }

				/// <summary>
				/// A plain string with no NullValueHandling attribute, so a null value is handled
				/// by the serializer's own setting rather than being dropped like the blocks above.
				/// </summary>
				public string UnutilizedStcgFlag { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public UnutilizedCgJson UnutilizedCg { get; set; }

				/// <summary>
				/// The deemed and pass-through amounts below are independent longs. Nothing ties
				/// the rate-split fields to PassThrIncNatureSTCG, so any split must be kept in step
				/// by the caller.
				/// </summary>
				public long AmtDeemedStcg { get; set; }

				public long TotalAmtDeemedStcg { get; set; }

				public long PassThrIncNatureSTCG { get; set; }

				public long PassThrIncNatureSTCG15Per { get; set; }

				public long PassThrIncNatureSTCG30Per { get; set; }

				public long PassThrIncNatureSTCGAppRate { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public NRICgDTAAJson NRICgDTAA { get; set; }

				/// <summary>
				/// The two treaty totals are stored separately from the NRICgDTAA block and are not
				/// derived from it here.
				/// </summary>
				public long TotalAmtNotTaxUsDTAAStcg { get; set; }

				public long TotalAmtTaxUsDTAAStcg { get; set; }

				/// <summary>
				/// Written as assigned; it is not recomputed from the blocks above when serialized.
				/// </summary>
				public long TotalSTCG { get; set; }

				/// <summary>
				/// List element pairing a section code string with one optional detail block. A row
				/// with null details serializes with only MFSectionCode.
				/// </summary>
				public class EquityMFonSTTJSon
				{
					public string MFSectionCode { get; set; }

					[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
					public EquityMFonSTTDtlsJSon EquityMFonSTTDtls { get; set; }

					public class EquityMFonSTTDtlsJSon
					{
						/// <summary>
						/// FullConsideration, DeductSec48, BalanceCG, the loss field and
						/// CapgainonAssets are independent values. Nothing here subtracts one from
						/// another.
						/// </summary>
						public long FullConsideration { get; set; }

						/// <summary>
						/// Typed with ITRJSon.DeductSec48JSon, the shared four-field cost
						/// breakdown.
						/// </summary>
						[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
						public DeductSec48JSon DeductSec48 { get; set; }

						public long BalanceCG { get; set; }

						public long LossSec94of7Or94of8 { get; set; }

						public long CapgainonAssets { get; set; }
					}
				}

				/// <summary>
				/// Short-term land and building sales. LongTermCapGainJSon declares its own class
				/// with this same name that adds AquisitCostIndex, so the two are not
				/// interchangeable.
				/// </summary>
				public class SaleofLandBuildJson
				{
					[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
					public global::System.Collections.Generic.List<SaleofLandBuildDtlsJSon> SaleofLandBuildDtls { get; set; }

					public class SaleofLandBuildDtlsJSon
					{
						public long FullConsideration { get; set; }

						public long PropertyValuation { get; set; }

						/// <summary>
						/// Three consideration figures sit side by side, and nothing here chooses
						/// which one feeds Balance.
						/// </summary>
						public long FullConsideration50C { get; set; }

						public long AquisitCost { get; set; }

						public long ImproveCost { get; set; }

						public long ExpOnTrans { get; set; }

						public long TotalDedn { get; set; }

						public long Balance { get; set; }

						[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
						public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

						public long CapgainonAssets { get; set; }

						/// <summary>
						/// Optional per-sale block. It is omitted from the JSON when null, like the
						/// exemption block above.
						/// </summary>
						[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
						public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
					}
				}

				/// <summary>
				/// Slump sale reduced to consideration, net worth and gain. Unlike the long-term
				/// Slumpsaleinltcg, it has no balance or deduction field.
				/// </summary>
				public class SlumpSaleInStcgJSon
				{
					public long FullConsideration { get; set; }

					public long NetWorthOfDivision { get; set; }

					public long CapgainonAssets { get; set; }
				}
			}

			/// <summary>
			/// Four-field cost breakdown. Deductsec481 through Deductsec486 repeat exactly these
			/// fields as separate types, so a new cost field must be added to each one used.
			/// </summary>
			public class DeductSec48JSon
			{
				public long AquisitCost { get; set; }

				public long ImproveCost { get; set; }

				public long ExpOnTrans { get; set; }

				public long TotalDedn { get; set; }
			}

			/// <summary>
			/// Two amounts split by whether the transaction tax was paid. Both are always present
			/// as longs.
			/// </summary>
			public class NRITransacSec48DtlJSon
			{
				public long NRItaxSTTPaid { get; set; }

				public long NRItaxSTTNotPaid { get; set; }
			}

			/// <summary>
			/// Unquoted-share consideration figures, the overall consideration, the cost breakdown
			/// and the resulting gain, all stored as given.
			/// </summary>
			public class NRISecur115ADJSon
			{
				public long FullValueConsdRecvUnqshr { get; set; }

				public long FairMrktValueUnqshr { get; set; }

				public long FullValueConsdSec50CA { get; set; }

				public long FullValueConsdOthUnqshr { get; set; }

				public long FullConsideration { get; set; }

				/// <summary>
				/// Typed with Deductsec481, not DeductSec48JSon, although the fields are the same.
				/// </summary>
				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Deductsec481 DeductSec48 { get; set; }

				public long BalanceCG { get; set; }

				public long LossSec94of7Or94of8 { get; set; }

				public long CapgainonAssets { get; set; }
			}

			public class Deductsec481
			{
				public long AquisitCost { get; set; }

				public long ImproveCost { get; set; }

				public long ExpOnTrans { get; set; }

				public long TotalDedn { get; set; }
			}

			/// <summary>
			/// Same leading fields as NRISecur115ADJSon, plus DeemedSTCGDeprAsset and an optional
			/// exemption block.
			/// </summary>
			public class SaleOnOtherAssetsJSon
			{
				public long FullValueConsdRecvUnqshr { get; set; }

				public long FairMrktValueUnqshr { get; set; }

				public long FullValueConsdSec50CA { get; set; }

				public long FullValueConsdOthUnqshr { get; set; }

				public long FullConsideration { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Deductsec482 DeductSec48 { get; set; }

				public long BalanceCG { get; set; }

				public long LossSec94of7Or94of8 { get; set; }

				public long DeemedSTCGDeprAsset { get; set; }

				/// <summary>
				/// Uses Exemptionordednus541, a different type from the ExemptionOrDednUs54JSon
				/// held by the land sale rows.
				/// </summary>
				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Exemptionordednus541 ExemptionOrDednUs54 { get; set; }

				public long CapgainonAssets { get; set; }
			}

			public class Deductsec482
			{
				public long AquisitCost { get; set; }

				public long ImproveCost { get; set; }

				public long ExpOnTrans { get; set; }

				public long TotalDedn { get; set; }
			}

			/// <summary>
			/// A list of code and amount rows plus a grand total. With rows of 100 and 250,
			/// ExemptionGrandTotal keeps its assigned value, 0 unless a caller sets 350.
			/// </summary>
			public class Exemptionordednus541
			{
				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public global::System.Collections.Generic.List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }

				public long ExemptionGrandTotal { get; set; }

				/// <summary>
				/// One exemption line: a section code string and its amount.
				/// </summary>
				public class ExemptionOrDednUs54DtlsJson
				{
					public string ExemptionSecCode { get; set; }

					public long ExemptionAmount { get; set; }
				}
			}

			/// <summary>
			/// Long-term counterpart of ShortTermCapGainJSon, with more source blocks and 112A, 10
			/// percent and 20 percent pass-through splits in place of the short-term rate splits.
			/// </summary>
			public class LongTermCapGainJSon
			{
				/// <summary>
				/// Inside this class the name resolves to the nested
				/// LongTermCapGainJSon.SaleofLandBuildJson, not to the short-term class of the same
				/// name.
				/// </summary>
				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public SaleofLandBuildJson SaleofLandBuild { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Slumpsaleinltcg SlumpSaleInLtcg { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Saleofbondsdebntr SaleofBondsDebntr { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Proviso112applicable Proviso112Applicable { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Saleofequityshareus112a SaleOfEquityShareUs112A { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public NRIProvisoSec48JSon NRIProvisoSec48 { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public NRIOnSec112and115JSon NRIOnSec112and115 { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public NRISaleOfEquityShareUs112AJSon NRISaleOfEquityShareUs112A { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public SaleofAssetNAJSon SaleofAssetNA { get; set; }

				/// <summary>
				/// Like UnutilizedStcgFlag, a string without the ignore attribute, so a null
				/// follows the serializer's default handling.
				/// </summary>
				public string UnutilizedLtcgFlag { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public UnutilizedCgJson UnutilizedCg { get; set; }

				public long AmtDeemedLtcg { get; set; }

				public long TotalAmtDeemedLtcg { get; set; }

				public long PassThrIncNatureLTCG { get; set; }

				public long PassThrIncNatureLTCGUs112A { get; set; }

				public long PassThrIncNatureLTCG10Per { get; set; }

				public long PassThrIncNatureLTCG20Per { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public NRICgDTAAJson NRICgDTAA { get; set; }

				public long TotalAmtNotTaxUsDTAALtcg { get; set; }

				public long TotalAmtTaxUsDTAALtcg { get; set; }

				/// <summary>
				/// Stored total, not computed from the blocks above.
				/// </summary>
				public long TotalLTCG { get; set; }

				/// <summary>
				/// Long-term land and building sales. Rows match the short-term ones except for
				/// AquisitCostIndex.
				/// </summary>
				public class SaleofLandBuildJson
				{
					[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
					public global::System.Collections.Generic.List<SaleofLandBuildDtlsJson> SaleofLandBuildDtls { get; set; }

					public class SaleofLandBuildDtlsJson
					{
						public long FullConsideration { get; set; }

						public long PropertyValuation { get; set; }

						public long FullConsideration50C { get; set; }

						public long AquisitCost { get; set; }

						public long ImproveCost { get; set; }

						/// <summary>
						/// Sits beside AquisitCost and ImproveCost. No arithmetic here relates it
						/// to them or to TotalDedn.
						/// </summary>
						public long AquisitCostIndex { get; set; }

						public long ExpOnTrans { get; set; }

						public long TotalDedn { get; set; }

						public long Balance { get; set; }

						[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
						public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

						public long CapgainonAssets { get; set; }

						[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
						public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
					}
				}
			}

			/// <summary>
			/// Carries only a grand total, with no detail list.
			/// </summary>
			public class Exemptionordednus542JSon
			{
				public long ExemptionGrandTotal { get; set; }
			}

			/// <summary>
			/// Adds SlumpBalance and DeductionUnderSec54 to the short-term slump fields. The gain
			/// is stored, not derived from them.
			/// </summary>
			public class Slumpsaleinltcg
			{
				public long FullConsideration { get; set; }

				public long NetWorthOfDivision { get; set; }

				public long SlumpBalance { get; set; }

				public long DeductionUnderSec54 { get; set; }

				public long CapgainonAssets { get; set; }
			}

			/// <summary>
			/// Bond and debenture sale: consideration, cost breakdown and balance only, with no
			/// separate gain field.
			/// </summary>
			public class Saleofbondsdebntr
			{
				public long FullConsideration { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Deductsec483 DeductSec48 { get; set; }

				public long BalanceCG { get; set; }
			}

			public class Deductsec483
			{
				public long AquisitCost { get; set; }

				public long ImproveCost { get; set; }

				public long ExpOnTrans { get; set; }

				public long TotalDedn { get; set; }
			}

			/// <summary>
			/// Pairs a section code with one optional details block. If the block is null, only the
			/// code is written.
			/// </summary>
			public class Proviso112applicable
			{
				public string Proviso112SectionCode { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Proviso112applicabledtls Proviso112Applicabledtls { get; set; }
			}

			/// <summary>
			/// Same three-part shape as Saleofbondsdebntr but typed with Deductsec484.
			/// </summary>
			public class Proviso112applicabledtls
			{
				public long FullConsideration { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Deductsec484 DeductSec48 { get; set; }

				public long BalanceCG { get; set; }
			}

			public class Deductsec484
			{
				public long AquisitCost { get; set; }

				public long ImproveCost { get; set; }

				public long ExpOnTrans { get; set; }

				public long TotalDedn { get; set; }
			}

			/// <summary>
			/// Holds a single gain figure, with no breakdown in this type.
			/// </summary>
			public class Saleofequityshareus112a
			{
				public long CapgainonAssets { get; set; }
			}

			/// <summary>
			/// Holds only the balance figure.
			/// </summary>
			public class NRIProvisoSec48JSon
			{
				public long BalanceCG { get; set; }
			}

			/// <summary>
			/// A list of rows, each tagged by SectionCode, so several sections can appear in one
			/// block.
			/// </summary>
			public class NRIOnSec112and115JSon
			{
				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public global::System.Collections.Generic.List<Nrionsec112and115dtlsJson> NRIOnSec112and115Dtls { get; set; }

				/// <summary>
				/// Same figures as NRISecur115ADJSon, minus the loss and gain fields and with a
				/// section code, typed with Deductsec485.
				/// </summary>
				public class Nrionsec112and115dtlsJson
				{
					public string SectionCode { get; set; }

					public long FullValueConsdRecvUnqshr { get; set; }

					public long FairMrktValueUnqshr { get; set; }

					public long FullValueConsdSec50CA { get; set; }

					public long FullValueConsdOthUnqshr { get; set; }

					public long FullConsideration { get; set; }

					[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
					public Deductsec485 DeductSec48 { get; set; }

					public long BalanceCG { get; set; }
				}
			}

			public class Deductsec485
			{
				public long AquisitCost { get; set; }

				public long ImproveCost { get; set; }

				public long ExpOnTrans { get; set; }

				public long TotalDedn { get; set; }
			}

			public class NRISaleOfEquityShareUs112AJSon
			{
				public long CapgainonAssets { get; set; }
			}

			/// <summary>
			/// Shape of SaleOnOtherAssetsJSon without the loss and depreciation fields. It is typed
			/// with Deductsec486 and the shared ExemptionOrDednUs54JSon.
			/// </summary>
			public class SaleofAssetNAJSon
			{
				public long FullValueConsdRecvUnqshr { get; set; }

				public long FairMrktValueUnqshr { get; set; }

				public long FullValueConsdSec50CA { get; set; }

				public long FullValueConsdOthUnqshr { get; set; }

				public long FullConsideration { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Deductsec486 DeductSec48 { get; set; }

				public long BalanceCG { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public ExemptionOrDednUs54JSon ExemptionOrDednUs54 { get; set; }

				public long CapgainonAssets { get; set; }
			}

			public class Deductsec486
			{
				public long AquisitCost { get; set; }

				public long ImproveCost { get; set; }

				public long ExpOnTrans { get; set; }

				public long TotalDedn { get; set; }
			}

			/// <summary>
			/// Matches the nested DeducClaimDtlsUs54DJson field for field. Because it is a separate
			/// type, changes must be mirrored to keep the JSON identical.
			/// </summary>
			public class Deducclaimdtlsus54d
			{
				public string DateofAcquisition { get; set; }

				public long CostofNewLandBuilding { get; set; }

				public string DateofPurchase { get; set; }

				public long AmtDeposited { get; set; }

				public long AmtDeducted { get; set; }
			}

			/// <summary>
			/// Same fields as the nested DeducClaimDtlsUs54ECJson.
			/// </summary>
			public class Deducclaimdtlsus54ec
			{
				public string DateofTransfer { get; set; }

				public long AmtInvested { get; set; }

				public string DateofInvestment { get; set; }

				public long AmtDeducted { get; set; }
			}

			/// <summary>
			/// Same fields as the nested DeducClaimDtlsUs54GJson.
			/// </summary>
			public class Deducclaimdtlsus54g
			{
				public string DateofTransfer { get; set; }

				public long CostofNewAsset { get; set; }

				public string DateofPurchase { get; set; }

				public long AmtDeposited { get; set; }

				public long AmtDeducted { get; set; }
			}

			/// <summary>
			/// Same fields as the nested DeducClaimDtlsUs54GAJson.
			/// </summary>
			public class Deducclaimdtlsus54ga
			{
				public string DateofTransfer { get; set; }

				public long CostofNewAsset { get; set; }

				public string DateofPurchase { get; set; }

				public long AmtDeposited { get; set; }

				public long AmtDeducted { get; set; }
			}

			/// <summary>
			/// Loss set-off table. Each property is one optional row, left out of the JSON when
			/// null.
			/// </summary>
			public class CurrYrLossesJSon
			{
				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Inlosssetoff InLossSetOff { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Instcg15per InStcg15Per { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Instcg30per InStcg30Per { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Instcgapprate InStcgAppRate { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Instcgdtaarate InStcgDTAARate { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Inltcg10per InLtcg10Per { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Inltcg20per InLtcg20Per { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Inltcgdtaarate InLtcgDTAARate { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Totlosssetoff TotLossSetOff { get; set; }

				[global::Newtonsoft.Json.JsonProperty(NullValueHandling = global::Newtonsoft.Json.NullValueHandling.Ignore)]
				public Lossremainsetoff LossRemainSetOff { get; set; }
			}

			/// <summary>
			/// Row holding one value for each of the seven loss columns, four short-term and three
			/// long-term.
			/// </summary>
			public class Inlosssetoff
			{
				public long StclSetoff15Per { get; set; }

				public long StclSetoff30Per { get; set; }

				public long StclSetoffAppRate { get; set; }

				public long StclSetoffDTAARate { get; set; }

				public long LtclSetOff10Per { get; set; }

				public long LtclSetOff20Per { get; set; }

				public long LtclSetOffDTAARate { get; set; }
			}

			/// <summary>
			/// Row for the 15 percent bucket. It has set-off columns only for the other three
			/// short-term buckets, never its own, then the income after set-off.
			/// </summary>
			public class Instcg15per
			{
				public long CurrYearIncome { get; set; }

				public long StclSetoff30Per { get; set; }

				public long StclSetoffAppRate { get; set; }

				public long StclSetoffDTAARate { get; set; }

				public long CurrYrCapGain { get; set; }
			}

			/// <summary>
			/// Same pattern as Instcg15per, so the 30 percent row omits StclSetoff30Per.
			/// </summary>
			public class Instcg30per
			{
				public long CurrYearIncome { get; set; }

				public long StclSetoff15Per { get; set; }

				public long StclSetoffAppRate { get; set; }

				public long StclSetoffDTAARate { get; set; }

				public long CurrYrCapGain { get; set; }
			}

			/// <summary>
			/// Row for the applicable-rate bucket, which omits StclSetoffAppRate.
			/// </summary>
			public class Instcgapprate
			{
				public long CurrYearIncome { get; set; }

				public long StclSetoff15Per { get; set; }

				public long StclSetoff30Per { get; set; }

				public long StclSetoffDTAARate { get; set; }

				public long CurrYrCapGain { get; set; }
			}

			/// <summary>
			/// Row for the treaty-rate bucket, which omits StclSetoffDTAARate.
			/// </summary>
			public class Instcgdtaarate
			{
				public long CurrYearIncome { get; set; }

				public long StclSetoff15Per { get; set; }

				public long StclSetoff30Per { get; set; }

				public long StclSetoffAppRate { get; set; }

				public long CurrYrCapGain { get; set; }
			}

			public partial class Inltcg10per
			{
				/// <summary>
				/// Current-year income for this long-term row, stored as given.
				/// </summary>
				public long CurrYearIncome { get; set; }
			}
		}
	}
}
