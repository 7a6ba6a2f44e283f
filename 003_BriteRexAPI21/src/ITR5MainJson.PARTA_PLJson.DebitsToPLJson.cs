/*
 * Models a tree of debit-side amounts for Json.NET. DebitsToPLJson holds a DebitPlAcnt block of
 * long fields and child groups, plus a TaxProvAppr block. Longs without a ShouldSerialize method
 * are written even at zero. Optional lists and groups carry NullValueHandling.Ignore so they
 * vanish when null, and the bad-debt record types use ShouldSerialize methods to drop empty
 * strings and a zero PinCode. Totals such as PBIDTA, PBT and the Total fields are stored exactly
 * as set, with no summing anywhere in these classes.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PARTA_PLJson
                {
                    public class DebitsToPLJson
                    {
                        /// <summary>
                        /// Neither DebitPlAcnt nor TaxProvAppr has an Ignore attribute, so an unset
                        /// one is written as null rather than omitted.
                        /// </summary>
                        public DebitPlAcntJson DebitPlAcnt { get; set; }
                        public TaxProvApprJson TaxProvAppr { get; set; }
                        /// <summary>
                        /// Groups long amounts with one nested Appropriations object.
                        /// ProfitAfterTax and AmtAvlAppr are stored fields, not worked out here
                        /// from ProvForCurrTax, ProvDefTax or BalBFPrevYr.
                        /// </summary>
                        public class TaxProvApprJson
                        {
                            public long ProvForCurrTax { get; set; }
                            public long ProvDefTax { get; set; }
                            public long ProfitAfterTax { get; set; }
                            public long BalBFPrevYr { get; set; }
                            public long AmtAvlAppr { get; set; }
                            public AppropriationsJson Appropriations { get; set; }
                            public long PartnerAccBalTrf { get; set; }
                            /// <summary>
                            /// Appropriations has a single member, so adding a field here adds a
                            /// key under Appropriations in the JSON.
                            /// </summary>
                            public class AppropriationsJson
                            {
                                public long TrfToReserves { get; set; }
                            }
                        }

                        /// <summary>
                        /// Mixes long amounts, which are always written, with child groups.
                        /// EmployeeComp, Insurances, the three Dtls groups with Total fields and
                        /// RatesTaxesPays have no attribute and are written as null when unset.
                        /// OtherExpensesDtls, BadDebtDtls and InterestExpdrtDtls are dropped when
                        /// null.
                        /// </summary>
                        public class DebitPlAcntJson
                        {
                            public long Freight { get; set; }
                            public long ConsumptionOfStores { get; set; }
                            public long PowerFuel { get; set; }
                            public long RentExpdr { get; set; }
                            public long RepairsBldg { get; set; }
                            public long RepairMach { get; set; }
                            public EmployeeCompJson EmployeeComp { get; set; }
                            public InsurancesJson Insurances { get; set; }
                            public long StaffWelfareExp { get; set; }
                            public long Entertainment { get; set; }
                            public long Hospitality { get; set; }
                            public long Conference { get; set; }
                            public long SalePromoExp { get; set; }
                            public long Advertisement { get; set; }
                            public CommissionExpdrDtlsJson CommissionExpdrDtls { get; set; }
                            public RoyalityDtlsJson RoyalityDtls { get; set; }
                            public ProfessionalConstDtlsJson ProfessionalConstDtls { get; set; }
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
                            public RatesTaxesPaysJson RatesTaxesPays { get; set; }
                            public long AuditFee { get; set; }
                            public long SalRemuneration { get; set; }

                            /// <summary>
                            /// The list is dropped when null but written as [] when empty.
                            /// OtherExpenses below is a separate stored amount and is not summed
                            /// from these entries.
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                            public long OtherExpenses { get; set; }

                            /// <summary>
                            /// BadDebtDtls is dropped when null. ProvForBadDoubtDebt and
                            /// OthProvisionsExpdr after it are longs and are always written.
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public BadDebtDtlsJson BadDebtDtls { get; set; }
                            public long ProvForBadDoubtDebt { get; set; }
                            public long OthProvisionsExpdr { get; set; }
                            /// <summary>
                            /// PBIDTA and PBT are stored as set. Nothing here subtracts the
                            /// expenses above to reach them, so the values must be filled in by the
                            /// caller.
                            /// </summary>
                            public long PBIDTA { get; set; }

                            /// <summary>
                            /// InterestExpdrtDtls is optional and is omitted from the output when
                            /// null.
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public InterestExpdrtDtlsJson InterestExpdrtDtls { get; set; }
                            public long DepreciationAmort { get; set; }
                            public long PBT { get; set; }

                            /// <summary>
                            /// InterestExpdr sits beside the four parts and is not computed from
                            /// them, so a total that disagrees with its parts is written unchanged.
                            /// </summary>
                            public class InterestExpdrtDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long ResPartners { get; set; }
                                public long ResOthers { get; set; }
                                public long InterestExpdr { get; set; }
                            }

                            /// <summary>
                            /// Pairs each optional list with a stored total. The totals are not
                            /// recomputed from the lists, so a null or empty list can sit beside a
                            /// non-zero total. BadDebt is likewise stored rather than summed.
                            /// </summary>
                            public class BadDebtDtlsJson
                            {
                                /// <summary>
                                /// The list is omitted when null. In each entry, PAN is always
                                /// written and Aadhaar only when it has text.
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public List<BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                                public long BadDebtAmtDtlsTotal { get; set; }

                                /// <summary>
                                /// The list is omitted when null. Each entry carries a name,
                                /// address strings and an Amount, and some of those strings are
                                /// gated individually.
                                /// </summary>
                                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                                public List<OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                                public long OthersPANNotAvlblDtlTotal { get; set; }
                                public long OthersAmtLt1Lakh { get; set; }
                                public long BadDebt { get; set; }

                                public class BadDebtAmtDtlsJSon
                                {
                                    public string PAN { get; set; }
                                    public string Aadhaar { get; set; }

                                    /// <summary>
                                    /// Returns false for null or "", so Aadhaar is left out of that
                                    /// entry. PAN has no such method, so it is written as null when
                                    /// unset.
                                    /// </summary>
                                    public bool ShouldSerializeAadhaar()
                                    {
                                        if (string.IsNullOrEmpty(Aadhaar))
                                            return false;
                                        else
                                            return true;
                                    }

                                    public long Amount { get; set; }
                                }

                                /// <summary>
                                /// Four members are gated: PremisesBuildingName,
                                /// RoadStreetPostOffice and ZipCode are dropped when null or empty,
                                /// and PinCode is dropped at 0. Name, FlatDoorBlockNumber,
                                /// AreaLocality, TownCityDistrict, StateCode, CountryCode and
                                /// Amount are always written.
                                /// </summary>
                                public class OthersPANNotAvlblDtlJSon
                                {
                                    public string Name { get; set; }
                                    public string FlatDoorBlockNumber { get; set; }
                                    public string PremisesBuildingName { get; set; }
                                    /// <summary>
                                    /// Omits PremisesBuildingName for null or "", while
                                    /// whitespace-only text is still written.
                                    /// </summary>
                                    public bool ShouldSerializePremisesBuildingName()
                                    {
                                        if (string.IsNullOrEmpty(PremisesBuildingName))
                                            return false;
                                        else
                                            return true;
                                    }

                                    public string RoadStreetPostOffice { get; set; }
                                    /// <summary>
                                    /// Follows the same empty-text rule as PremisesBuildingName,
                                    /// applied to RoadStreetPostOffice.
                                    /// </summary>
                                    public bool ShouldSerializeRoadStreetPostOffice()
                                    {
                                        if (string.IsNullOrEmpty(RoadStreetPostOffice))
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
                                    /// A PinCode of 0 counts as absent and is omitted, while any
                                    /// other number, negative included, is written. ZipCode is
                                    /// gated separately, so an entry can carry both, one or
                                    /// neither.
                                    /// </summary>
                                    public bool ShouldSerializePinCode()
                                    {
                                        if (PinCode != 0)
                                            return true;
                                        else
                                            return false;
                                    }
                                    public string ZipCode { get; set; }

                                    /// <summary>
                                    /// Drops ZipCode when it is null or "", independent of whether
                                    /// PinCode is written.
                                    /// </summary>
                                    public bool ShouldSerializeZipCode()
                                    {
                                        if (string.IsNullOrEmpty(ZipCode))
                                            return false;
                                        else
                                            return true;
                                    }

                                    public long Amount { get; set; }
                                }
                            }

                            /// <summary>
                            /// Each entry of OtherExpensesDtls is written in full: ExpenseNature as
                            /// null when unset and Amount even at 0.
                            /// </summary>
                            public class OtherExpensesDtlsJson
                            {
                                public string ExpenseNature { get; set; }
                                public long Amount { get; set; }
                            }

                            /// <summary>
                            /// ExciseCustomsVATJson resolves to PARTA_PLJson.ExciseCustomsVATJson
                            /// because both types are nested in that partial class. PARTA_OIJSon
                            /// uses the same type, so their JSON shapes stay identical.
                            /// </summary>
                            public class RatesTaxesPaysJson
                            {
                                public ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                            }

                            /// <summary>
                            /// ProfessionalConstDtlsJson, RoyalityDtlsJson and
                            /// CommissionExpdrDtlsJson have the same three members but are separate
                            /// types, so a field added to one does not appear in the others. Total
                            /// is stored, not the sum of NonResOtherCompany and Others.
                            /// </summary>
                            public class ProfessionalConstDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }
                            public class RoyalityDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }

                            public class CommissionExpdrDtlsJson
                            {
                                public long NonResOtherCompany { get; set; }
                                public long Others { get; set; }
                                public long Total { get; set; }
                            }

                            /// <summary>
                            /// TotInsurances is stored as set. It is not the sum of MedInsur,
                            /// LifeInsur, KeyManInsur and OthInsur.
                            /// </summary>
                            public class InsurancesJson
                            {
                                public long MedInsur { get; set; }
                                public long LifeInsur { get; set; }
                                public long KeyManInsur { get; set; }
                                public long OthInsur { get; set; }
                                public long TotInsurances { get; set; }
                            }

                            /// <summary>
                            /// AnyCompPaidToNonRes is a string and is written as null when unset,
                            /// and AmtPaidToNonRes is written even at 0 whatever that string holds.
                            /// TotEmployeeComp is not derived from the amounts above.
                            /// </summary>
                            public class EmployeeCompJson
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
                                public string AnyCompPaidToNonRes { get; set; }
                                public long AmtPaidToNonRes { get; set; }
                            }
                        }
                    }
                }
            }
        }
    }
}
