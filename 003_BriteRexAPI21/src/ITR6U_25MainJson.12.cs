/*
 * Defines the shapes that Newtonsoft.Json reads and writes for a set of donation and deduction
 * schedules held inside the nested ITRJSon class: 80G, 80GGA, 80GGC, 80IAC, 80LA, 80RA, 80-IA,
 * 80-IB and 80-IC. The classes hold data only. A schedule object owns optional group objects or
 * lists, with one record per donee or deduction, next to Int64 totals that nothing here computes
 * from the items. Two rules decide what is written: properties marked NullValueHandling.Ignore
 * drop out when null, and the ShouldSerialize methods in the 80LA detail class drop strings that
 * are null or empty. Int64 amounts are value types, so they are written even when never set, as 0.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR6U_25MainJson
    {
        public partial class ITRJSon
        {

            //Schedule 80G
            public class Schedule80GJSon
            {
                /// <summary>
                /// Each of the four donation groups is optional. A null group is left out of the
                /// JSON entirely rather than written as null. When reading, a missing group leaves
                /// the property null, so callers must check it before reaching into DoneeDetail.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJSon Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJSon Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJSon Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJSon Don50PercentApprReqd { get; set; }
                /// <summary>
                /// The four totals are plain Int64 values set by the caller, and nothing in these
                /// classes sums the groups into them. They are written even when all four groups
                /// are null, and a stored 0 cannot be told apart from a total that was never
                /// assigned.
                /// </summary>
                public Int64 TotalDonationsUs80GCash { get; set; }
                public Int64 TotalDonationsUs80GOtherMode { get; set; }
                public Int64 TotalDonationsUs80G { get; set; }
                public Int64 TotalEligibleDonationsUs80G { get; set; }
            }
            /// <summary>
            /// Groups the donees of the first kind. A null DoneeDetail list is omitted, but an
            /// empty list is still written as an empty JSON array, because the Ignore rule reacts
            /// only to null.
            /// </summary>
            public class Don100PercentJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DoneeDetailJSon> DoneeDetail { get; set; }
                /// <summary>
                /// The group totals have no attribute and are always written. They are stored as
                /// given and are not derived from the DoneeDetail entries.
                /// </summary>
                public Int64 TotDon100PercentCash { get; set; }
                public Int64 TotDon100PercentOtherMode { get; set; }
                public Int64 TotDon100Percent { get; set; }
                public Int64 TotElgDon100Percent { get; set; }
            }
            /// <summary>
            /// One donee entry. DoneeName and DoneePAN carry no attribute, so a null name or PAN
            /// follows the serializer's own NullValueHandling setting. A null AddressDetail is
            /// dropped, because the property-level Ignore takes precedence for that member.
            /// </summary>
            public class DoneeDetailJSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AddressDetailJSon AddressDetail { get; set; }
                /// <summary>
                /// The cash, other-mode, total and eligible amounts are four independent fields.
                /// Setting the first two does not fill DonationAmt or DonationElgAmt.
                /// </summary>
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 DonationElgAmt { get; set; }
            }
            /// <summary>
            /// A numeric PinCode is written without quotes and cannot keep leading zeros. For
            /// example, a code given as 012345 is stored and written back as 12345.
            /// </summary>
            public class AddressDetailJSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int64 PinCode { get; set; }
            }
            /// <summary>
            /// Has the same layout as Don100PercentJSon, but its list holds Doneedetail1JSon and
            /// its totals use their own property names. Each group therefore reads and writes only
            /// its own keys.
            /// </summary>
            public class Don50PercentNoApprReqdJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Doneedetail1JSon> DoneeDetail { get; set; }
                public Int64 TotDon50PercentNoApprReqdCash { get; set; }
                public Int64 TotDon50PercentNoApprReqdOtherMode { get; set; }
                public Int64 TotDon50PercentNoApprReqd { get; set; }
                public Int64 TotElgDon50PercentNoApprReqd { get; set; }
            }
            /// <summary>
            /// Identical in fields and attributes to DoneeDetailJSon. Only the address type
            /// differs, and that type has the same four fields.
            /// </summary>
            public class Doneedetail1JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail1JSon AddressDetail { get; set; }
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 DonationElgAmt { get; set; }
            }
            /// <summary>
            /// Holds the same four address fields as AddressDetailJSon, including the Int64
            /// PinCode.
            /// </summary>
            public class Addressdetail1JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int64 PinCode { get; set; }
            }
            /// <summary>
            /// The cash and other-mode totals use names specific to this group, but
            /// TotDon100Percent and TotElgDon100Percent are the same names used in
            /// Don100PercentJSon. Both groups therefore write those two values under identical
            /// keys, each inside its own group object.
            /// </summary>
            public class Don100PercentApprReqdJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Doneedetail2JSon> DoneeDetail { get; set; }
                public Int64 TotDon100PercentApprReqdCash { get; set; }
                public Int64 TotDon100PercentApprReqdOtherMode { get; set; }
                public Int64 TotDon100Percent { get; set; }
                public Int64 TotElgDon100Percent { get; set; }
            }
            /// <summary>
            /// Same fields and attribute placement as the donee classes of the first two groups,
            /// pointing to Addressdetail2JSon.
            /// </summary>
            public class Doneedetail2JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail2JSon AddressDetail { get; set; }
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 DonationElgAmt { get; set; }
            }
            /// <summary>
            /// Holds the same four address fields, with an Int64 PinCode.
            /// </summary>
            public class Addressdetail2JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int64 PinCode { get; set; }
            }
            /// <summary>
            /// This fourth group holds Doneedetail3JSon entries. They differ from the other donee
            /// records by an extra ArnNbr field.
            /// </summary>
            public class Don50PercentApprReqdJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Doneedetail3JSon> DoneeDetail { get; set; }
                public Int64 TotDon50PercentApprReqdCash { get; set; }
                public Int64 TotDon50PercentApprReqdOtherMode { get; set; }
                public Int64 TotDon50PercentApprReqd { get; set; }
                public Int64 TotElgDon50PercentApprReqd { get; set; }
            }
            /// <summary>
            /// Here the Ignore attribute sits on ArnNbr, so a null ArnNbr is left out.
            /// AddressDetail carries no attribute of its own, so whether a null address appears as
            /// JSON null depends on the serializer's settings, unlike the address of the donee
            /// classes in the other three groups.
            /// </summary>
            public class Doneedetail3JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string ArnNbr { get; set; }
                public Addressdetail3JSon AddressDetail { get; set; }
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 DonationElgAmt { get; set; }
            }
            /// <summary>
            /// Holds the same four address fields as the other donee addresses, with an Int64
            /// PinCode.
            /// </summary>
            public class Addressdetail3JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int64 PinCode { get; set; }
            }
            //Schedule 80GGA
            public class Schedule80GGAJSon
            {
                /// <summary>
                /// Holds one entry per 80GGA donation, and the list is dropped when null. The four
                /// totals after it are caller-set Int64 values, written even when the list is
                /// absent.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJSon> DonationDtlsSciRsrchRuralDev { get; set; }
                public Int64 TotalDonationAmtCash80GGA { get; set; }
                public Int64 TotalDonationAmtOtherMode80GGA { get; set; }
                public Int64 TotalDonationsUs80GGA { get; set; }
                public Int64 TotalEligibleDonationAmt80GGA { get; set; }
            }
            /// <summary>
            /// RelevantClauseUndrDedClaimed and NameOfDonee are plain strings, and nothing here
            /// checks their values. The address is omitted when null, and the four amounts are
            /// separate fields, with none derived from another.
            /// </summary>
            public class DonationDtlsSciRsrchRuralDevJSon
            {
                public string RelevantClauseUndrDedClaimed { get; set; }
                public string NameOfDonee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail4JSon AddressDetail { get; set; }
                public string DoneePAN { get; set; }
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 EligibleDonationAmt { get; set; }
            }
            /// <summary>
            /// PinCode is Int32 here, unlike the Int64 pin codes elsewhere in this file. It holds
            /// values up to 2,147,483,647, and a larger JSON number cannot be read into it.
            /// </summary>
            public class Addressdetail4JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int32 PinCode { get; set; }
            }
            /// <summary>
            /// The 80GGC entry class is nested inside this schedule, so other code names it as
            /// Schedule80GGCJSon.Schedule80GGCDetailsJSon. A null list is omitted, while the totals
            /// are always written.
            /// </summary>
            public class Schedule80GGCJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80GGCDetailsJSon> Schedule80GGCDetails { get; set; }
                public Int64 TotalDonationAmtCash80GGC { get; set; }
                public Int64 TotalDonationAmtOtherMode80GGC { get; set; }
                public Int64 TotalDonationsUs80GGC { get; set; }
                public Int64 TotalEligibleDonationAmt80GGC { get; set; }

                /// <summary>
                /// DonationDate is kept as a string, so no date format is parsed or enforced here.
                /// TransactionRefNum and IFSCCode are passed through as text too, and none of these
                /// strings carries an attribute.
                /// </summary>
                public class Schedule80GGCDetailsJSon
                {
                    public string DonationDate { get; set; }
                    public Int64 DonationAmtCash { get; set; }
                    public Int64 DonationAmtOtherMode { get; set; }
                    public string TransactionRefNum { get; set; }
                    public string IFSCCode { get; set; }
                    public Int64 DonationAmt { get; set; }
                    public Int64 EligibleDonationAmt { get; set; }
                }
            }
            //Schedule 80IAC
            public class Schedule80IACJSon
            {
                /// <summary>
                /// A single-record schedule with no list and no attributes. Its strings, including
                /// the two date-like fields kept as text, follow the serializer's own null setting,
                /// and AmtDedCurAY is written as 0 when unset.
                /// </summary>
                public string DateIncrpStrup { get; set; }
                public string NatureOfBusiness { get; set; }
                public string InterMnstBoardCertNum { get; set; }
                public string FstAYDeduction { get; set; }
                public Int64 AmtDedCurAY { get; set; }
            }
            //Schedule 80LA
            public class Schedule80LAJson
            {
                /// <summary>
                /// A null list of 80LA details is omitted, while Total is a caller-set Int64
                /// written regardless.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80LADtlsJSon> Schedule80LADtls { get; set; }
                public Int64 Total { get; set; }

                /// <summary>
                /// Each string field is paired with a ShouldSerialize method, which Newtonsoft.Json
                /// finds by naming convention while writing and uses to skip the property when it
                /// returns false. Null and empty strings are both skipped, so "" never appears in
                /// the output, whereas a single space still does. These methods play no part when
                /// reading.
                /// </summary>
                public class Schedule80LADtlsJSon
                {
                    public string SubSecDedClmd { get; set; }
                    /// <summary>
                    /// Works through string.IsNullOrEmpty. For example, SubSecDedClmd = "" makes it
                    /// true, the method returns false and the key is not written, while "A" returns
                    /// true and is written.
                    /// </summary>
                    public bool ShouldSerializeSubSecDedClmd()
                    {
                        if (string.IsNullOrEmpty(this.SubSecDedClmd))
                            return false;
                        else
                            return true;
                    }
                    public string EntityType { get; set; }
                    /// <summary>
                    /// Uses the same test as the method above: a null or empty EntityType is left
                    /// out of the output.
                    /// </summary>
                    public bool ShouldSerializeEntityType()
                    {
                        if (string.IsNullOrEmpty(this.EntityType))
                            return false;
                        else
                            return true;

                    }
                    public string IncmTypeUnt { get; set; }
                    public bool ShouldSerializeIncmTypeUnt()
                    {
                        if (string.IsNullOrEmpty(this.IncmTypeUnt))
                            return false;
                        else
                            return true;

                    }
                    public string RegGNTAuth { get; set; }
                    public bool ShouldSerializeRegGNTAuth()
                    {
                        if (string.IsNullOrEmpty(this.RegGNTAuth))
                            return false;
                        else
                            return true;

                    }
                    /// <summary>
                    /// RegDate is a string, so any date text passes through unchanged. An empty
                    /// date is omitted rather than written as "".
                    /// </summary>
                    public string RegDate { get; set; }
                    public bool ShouldSerializeRegDate()
                    {
                        if (string.IsNullOrEmpty(this.RegDate))
                            return false;
                        else
                            return true;

                    }
                    public string RegNumber { get; set; }
                    public bool ShouldSerializeRegNumber()
                    {
                        if (string.IsNullOrEmpty(this.RegNumber))
                            return false;
                        else
                            return true;

                    }
                    public string FstAYDeduction { get; set; }
                    public bool ShouldSerializeFstAYDeduction()
                    {
                        if (string.IsNullOrEmpty(this.FstAYDeduction))
                            return false;
                        else
                            return true;

                    }
                    /// <summary>
                    /// AmtDedCurAY has no ShouldSerialize method, so unlike the strings above it is
                    /// always written, as 0 when unset.
                    /// </summary>
                    public Int64 AmtDedCurAY { get; set; }

                }
            }
            //Schedule 80RA
            public class Schedule80RAJSon
            {
                /// <summary>
                /// 80RA uses the same property names as Schedule80GGAJSon for its list and its four
                /// 80GGA totals, so both classes produce the same key names. The list entries are a
                /// different class.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Donationdtlsscirsrchruraldev1JSon> DonationDtlsSciRsrchRuralDev { get; set; }
                public Int64 TotalDonationAmtCash80GGA { get; set; }
                public Int64 TotalDonationAmtOtherMode80GGA { get; set; }
                public Int64 TotalDonationsUs80GGA { get; set; }
                public Int64 TotalEligibleDonationAmt80GGA { get; set; }
            }
            /// <summary>
            /// Has the fields of DonationDtlsSciRsrchRuralDevJSon without
            /// RelevantClauseUndrDedClaimed, and its address uses an Int64 PinCode.
            /// </summary>
            public class Donationdtlsscirsrchruraldev1JSon
            {
                public string NameOfDonee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail5JSon AddressDetail { get; set; }
                public string DoneePAN { get; set; }
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 EligibleDonationAmt { get; set; }
            }
            /// <summary>
            /// Holds the same four address fields, with PinCode as Int64.
            /// </summary>
            public class Addressdetail5JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public Int64 PinCode { get; set; }
            }
            /// <summary>
            /// Holds a section code, up to three optional deduction groups (4_i, 4_iv and 4_v) and
            /// a caller-set total. Each group object is omitted when null, and TotSchedule80_IA is
            /// not computed from the group amounts.
            /// </summary>
            public class Schedule80_IAJSon
            {
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iJSon DeductUs80_IA_4_i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_ivJSon DeductUs80_IA_4_iv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_vJSon DeductUs80_IA_4_v { get; set; }
                public Int64 TotSchedule80_IA { get; set; }
               

                /// <summary>
                /// Every DeductUs80_IA class has the same two fields: a code string and an optional
                /// list of amount records. A null list is omitted, but an empty list is still
                /// written.
                /// </summary>
                public class DeductUs80_IA_4_iJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                   
                    
                }
                /// <summary>
                /// Shares the layout of DeductUs80_IA_4_iJSon and the same nested amount record
                /// type.
                /// </summary>
                public class DeductUs80_IA_4_iiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_iiiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_ivJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductUs80_IA_4_vJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// The amount record for the 80-IA groups holds a single Int64, so each list item
                /// becomes one object with DeductAmountSec80, written even when 0.
                /// </summary>
                public class Sch80DeductAmtDtlsJSon
                {
                    public Int64 DeductAmountSec80 { get; set; }
                    
                }
            }
            /// <summary>
            /// Declared directly in ITRJSon, so it is a separate type from the same-shaped records
            /// nested in the 80-IA, 80-IB and 80-IC classes, even though all of them hold the one
            /// DeductAmountSec80 field.
            /// </summary>
            public class Sch80deductamtdtls
            {
                public Int64 DeductAmountSec80 { get; set; }
             
            }
            /// <summary>
            /// Exposes four groups as properties: DeductMinOilUs80_IB_9_Und,
            /// DeductHousUs80_IB_10_Und, DeductFruitVegUs80_IB_11A_Und and
            /// DeductFoodGrainUs80_IB_11A_Und. Each is omitted when null, and TotSchedule80_IB is
            /// always written.
            /// </summary>
            public class Schedule80_IBJSon
            {
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductMinOilUs80_IB_9_UndJSon DeductMinOilUs80_IB_9_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductHousUs80_IB_10_UndJSon DeductHousUs80_IB_10_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJSon DeductFruitVegUs80_IB_11A_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFoodGrainUs80_IB_11A_UndJSon DeductFoodGrainUs80_IB_11A_Und { get; set; }
                public Int64 TotSchedule80_IB { get; set; }
                /// <summary>
                /// All the nested Deduct classes in this schedule share the code-plus-list layout.
                /// They use this schedule's own Sch80DeductAmtDtlsJson record, declared at the end
                /// of the class.
                /// </summary>
                public class DeductBackStatesUs80_IB_4_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductBackDisttUs80_IB_5_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductMultiplexUs80_IB_7A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductConvCentUs80_IB_7B_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductCmpnyCarryUs80_IB_8A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductMinOilUs80_IB_9_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductHousUs80_IB_10_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductColdChainUs80_IB_11_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductFruitVegUs80_IB_11A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductFoodGrainUs80_IB_11A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductRurHospUs80_IB_11B_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductHospAnyAreaUs80IB_11C_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// This nested record is the list item type for every group in this schedule.
                /// Inside Schedule80_IBJSon, the bare name resolves to this class.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public Int64 DeductAmountSec80 { get; set; }
                }
            }

            public partial class Schedule80_ICJSon
            {
                /// <summary>
                /// The class is declared partial, so more members may come from other partial
                /// declarations of the same class. In this one it holds a section code, an optional
                /// DeductInNorthEast group omitted when null, and a caller-set TotSchedule80_IC.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInNorthEastJSon DeductInNorthEast { get; set; }

                public Int64 TotSchedule80_IC { get; set; }

                /// <summary>
                /// The three nested classes share the code-plus-list layout. They refer to this
                /// schedule's own Sch80DeductAmtDtlsJson, not the one nested in Schedule80_IBJSon.
                /// </summary>
                public class DeductInSikkim_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductInHimachalP_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                public class DeductInUttaranchal_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                /// <summary>
                /// Has the same single Int64 field as the 80-IB record but is a separate nested
                /// type. An amount of 0 is still written.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public Int64 DeductAmountSec80 { get; set; }
                }
            }



        }
    }
}
