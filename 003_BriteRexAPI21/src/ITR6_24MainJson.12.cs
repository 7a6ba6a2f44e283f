/*
 * Declares Newtonsoft.Json data classes for several schedule blocks: ICDS adjustments, 10AA, 80G,
 * 80GGA, 80GGC, 80IAC, 80LA, 80RA, 80-IA and 80-IB. Each class holds properties and no logic. A
 * serializer walks from a schedule class down through its nested blocks, detail lists and address
 * classes, and every amount is a 64-bit integer except one int pin code. Optional child objects
 * and lists are mostly marked to be left out when null, while integer totals are always written,
 * as 0 when never set. The Schedule80LA detail class instead uses ShouldSerialize methods to drop
 * empty strings, and the indentation often does not match the real nesting of types.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR6_24MainJson
    {
        public partial class ITRJSon
        {
            
           

            public partial class ScheduleICDSJson
            {
                    /// <summary>
                    /// Each of these five ICDSinfoJson blocks is optional. With
                    /// NullValueHandling.Ignore, a null block is left out of the JSON on write, and
                    /// a null value leaves the property null on read. A missing key also leaves it
                    /// null. Callers must null-check a block before reading its amounts.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson ForeignExgRatesDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson GovtGrantsDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson SecuritiesDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson BorrowingCostsDetl { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ICDSinfoJson ProvAssetsDetl { get; set; }
                    /// <summary>
                    /// TotalNetAmtDetl has no attribute, so a null value follows the serializer's
                    /// own NullValueHandling setting. By default that writes the key as a JSON null
                    /// rather than dropping it.
                    /// </summary>
                    public TotalNetAmtDetlJson TotalNetAmtDetl { get; set; }

                    /// <summary>
                    /// This type is nested here, so outside code names it
                    /// ScheduleICDSJson.TotalNetAmtDetlJson. Both amounts are non-nullable and stay
                    /// 0 when their key is absent from the input.
                    /// </summary>
                    public class TotalNetAmtDetlJson
                    {
                        public Int64 IncreaseInProfit { get; set; }
                        public Int64 DecreaseInProfit { get; set; }
                    }
                
            }
                /// <summary>
                /// Despite the indentation, this class sits beside ScheduleICDSJson inside ITRJSon,
                /// not inside it. The five properties above can still name it without a prefix
                /// because it is in an enclosing scope.
                /// </summary>
                public class ICDSinfoJson
                {
                    public Int64 IncreaseInProfit { get; set; }
                    public Int64 DecreaseInProfit { get; set; }
                    /// <summary>
                    /// NetEffect is stored as given, and nothing here derives it from the two
                    /// amounts above. A caller that sets IncreaseInProfit 500 and DecreaseInProfit
                    /// 200 must also set NetEffect to 300 itself; otherwise 0 is written.
                    /// </summary>
                    public Int64 NetEffect { get; set; }
                }

            /// <summary>
            /// This class holds one optional block. When DeductSEZ is null, the object serializes
            /// as an empty JSON object, {}.
            /// </summary>
            public class Schedule10AAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSEZJSon DeductSEZ { get; set; }
            }

                /// <summary>
                /// DeductSEZJSon and DedUs10DetailJSon are siblings of Schedule10AAJSon inside
                /// ITRJSon, not nested in it, whatever the indentation suggests.
                /// </summary>
                public class DeductSEZJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DedUs10DetailJSon DedUs10Detail { get; set; }
                }
                    public class DedUs10DetailJSon
                    {
                        /// <summary>
                        /// Undertaking carries no Ignore attribute, so unlike the optional members
                        /// around it, a null value follows the serializer's null setting.
                        /// </summary>
                        public UndertakingJSon Undertaking { get; set; }
                        /// <summary>
                        /// TotalDedUs10Sub is a stored figure and is not summed from the DedUs10Sub
                        /// entries. Any total must be filled in before serializing, or 0 goes out.
                        /// </summary>
                        public Int64 TotalDedUs10Sub { get; set; }

                        public class UndertakingJSon
                        {
                            /// <summary>
                            /// A null list is omitted entirely, while an empty list is still
                            /// written as []. To drop the key, leave the list null rather than
                            /// clearing it.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<DedFromUndertakingWithAyJSon> DedFromUndertakingWithAy { get; set; }



                            public class DedFromUndertakingWithAyJSon
                            {
                                /// <summary>
                                /// AssmtYrUnit is kept as a string, so its format is not checked
                                /// here and it is written back exactly as set.
                                /// </summary>
                                public string AssmtYrUnit { get; set; }
                                public Int64 DedUs10Sub { get; set; }
                            }
                        }
                    }
                

            /// <summary>
            /// This class holds four optional donation blocks plus four grand totals. The totals
            /// are independent stored values and always appear in the output, as 0 when unset.
            /// </summary>
            public class Schedule80GJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentJSon Don100Percent { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentNoApprReqdJSon Don50PercentNoApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100PercentApprReqdJSon Don100PercentApprReqd { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50PercentApprReqdJSon Don50PercentApprReqd { get; set; }
                /// <summary>
                /// These totals are not computed from the blocks above. If Don100Percent holds cash
                /// 1000 and other-mode 500, TotalDonationsUs80GCash still stays 0 until assigned.
                /// </summary>
                public Int64 TotalDonationsUs80GCash { get; set; }
                public Int64 TotalDonationsUs80GOtherMode { get; set; }
                public Int64 TotalDonationsUs80G { get; set; }
                public Int64 TotalEligibleDonationsUs80G { get; set; }
            }

                /// <summary>
                /// Each donation block pairs a donee list with its own cash, other-mode, gross and
                /// eligible totals, all stored rather than derived from the list.
                /// </summary>
                public class Don100PercentJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<DoneeDetailJSon> DoneeDetail { get; set; }
                    public Int64 TotDon100PercentCash { get; set; }
                    public Int64 TotDon100PercentOtherMode { get; set; }
                    public Int64 TotDon100Percent { get; set; }
                    public Int64 TotElgDon100Percent { get; set; }
                }
                    /// <summary>
                    /// DoneeDetailJSon, Doneedetail1JSon and Doneedetail2JSon have the same members
                    /// under different type names. A change to one donee shape has to be repeated
                    /// in the others to keep the blocks' JSON alike.
                    /// </summary>
                    public class DoneeDetailJSon
                    {
                        public string DoneeName { get; set; }
                        public string DoneePAN { get; set; }
                        /// <summary>
                        /// A null address is dropped from the output. DoneeName and DoneePAN have
                        /// no attribute, so they follow the serializer's null setting.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AddressDetailJSon AddressDetail {get; set;}
                        public Int64 DonationAmtCash { get; set; }
                        public Int64 DonationAmtOtherMode { get; set; }
                        /// <summary>
                        /// DonationAmt and DonationElgAmt are taken as given, and no relation to
                        /// the cash and other-mode figures is enforced here.
                        /// </summary>
                        public Int64 DonationAmt { get; set; }
                        public Int64 DonationElgAmt { get; set; }

                    }
                        /// <summary>
                        /// StateCode is text while PinCode is numeric, so the pin is written as an
                        /// unquoted JSON number. It reads back as 0 when the key is missing.
                        /// </summary>
                        public class AddressDetailJSon
                        {

                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public Int64 PinCode { get; set; }
                        }

                /// <summary>
                /// This block has the same layout as Don100PercentJSon, with its own donee type and
                /// its own total names.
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
                    public class Doneedetail1JSon
                    {
                        public string DoneeName { get; set; }
                        public string DoneePAN { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Addressdetail1JSon AddressDetail {get; set;}
                        public Int64 DonationAmtCash { get; set; }
                        public Int64 DonationAmtOtherMode { get; set; }
                        public Int64 DonationAmt { get; set; }
                        public Int64 DonationElgAmt { get; set; }

                    }
                        public class Addressdetail1JSon
                        {

                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public Int64 PinCode { get; set; }
                        }

                /// <summary>
                /// Two total keys here are TotDon100Percent and TotElgDon100Percent, the same names
                /// used in Don100PercentJSon. The cash and other-mode totals do carry the ApprReqd
                /// suffix, and the JSON keys follow these names exactly.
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
                    public class Doneedetail2JSon
                    {
                        public string DoneeName { get; set; }
                        public string DoneePAN { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Addressdetail2JSon AddressDetail {get; set;}
                        public Int64 DonationAmtCash { get; set; }
                        public Int64 DonationAmtOtherMode { get; set; }
                        public Int64 DonationAmt { get; set; }
                        public Int64 DonationElgAmt { get; set; }

                    }
                        public class Addressdetail2JSon
                        {

                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public Int64 PinCode { get; set; }
                        }

                public class Don50PercentApprReqdJSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Doneedetail3JSon> DoneeDetail { get; set; }
                    public Int64 TotDon50PercentApprReqdCash { get; set; }
                    public Int64 TotDon50PercentApprReqdOtherMode { get; set; }
                    public Int64 TotDon50PercentApprReqd { get; set; }
                    public Int64 TotElgDon50PercentApprReqd { get; set; }
                }
                    public class Doneedetail3JSon
                    {
                        public string DoneeName { get; set; }
                        public string DoneePAN { get; set; }
                        /// <summary>
                        /// In this donee type the Ignore attribute sits on ArnNbr, so a null ArnNbr
                        /// is dropped. AddressDetail below has no attribute, and a null address
                        /// follows the serializer's null setting, unlike the other donee types.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public string ArnNbr { get; set; }
                        public Addressdetail3JSon AddressDetail {get; set;}
                        public Int64 DonationAmtCash { get; set; }
                        public Int64 DonationAmtOtherMode { get; set; }
                        public Int64 DonationAmt { get; set; }
                        public Int64 DonationElgAmt { get; set; }

                    }
                        /// <summary>
                        /// Addressdetail1JSon through Addressdetail3JSon repeat AddressDetailJSon
                        /// member for member. They are distinct types, so an address object cannot
                        /// be moved between donee kinds without copying its fields.
                        /// </summary>
                        public class Addressdetail3JSon
                        {

                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            public Int64 PinCode { get; set; }
                        }

            

            /// <summary>
            /// This class holds an optional donation list and four stored totals. A null list is
            /// dropped from the output, but the totals are always written.
            /// </summary>
            public class Schedule80GGAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJSon> DonationDtlsSciRsrchRuralDev { get; set; }
                public Int64 TotalDonationAmtCash80GGA { get; set; }
                public Int64 TotalDonationAmtOtherMode80GGA { get; set; }
                public Int64 TotalDonationsUs80GGA { get; set; }
                public Int64 TotalEligibleDonationAmt80GGA { get; set; }

            }
                    /// <summary>
                    /// Unlike the 80G donee types, this entry names the donee NameOfDonee, adds
                    /// RelevantClauseUndrDedClaimed and uses EligibleDonationAmt. Code mapping
                    /// between the two shapes has to translate those keys.
                    /// </summary>
                    public class DonationDtlsSciRsrchRuralDevJSon
                    {
                        public string RelevantClauseUndrDedClaimed { get; set; }
                        public string NameOfDonee { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public Addressdetail4JSon AddressDetail {get; set;}
                        public string DoneePAN { get; set; }
                        public Int64 DonationAmtCash { get; set; }
                        public Int64 DonationAmtOtherMode { get; set; }
                        public Int64 DonationAmt { get; set; }
                        public Int64 EligibleDonationAmt { get; set; }
                    }
                        public class Addressdetail4JSon
                        {
                            public string AddrDetail { get; set; }
                            public string CityOrTownOrDistrict { get; set; }
                            public string StateCode { get; set; }
                            /// <summary>
                            /// PinCode here is an int rather than Int64, so a JSON number above
                            /// 2,147,483,647 cannot be read into it. Every other address class
                            /// declared here uses Int64.
                            /// </summary>
                            public int PinCode { get; set; }
                        }

            /// <summary>
            /// The totals and the detail type are indented unevenly but are all members of this
            /// class. Outside code refers to the detail type as
            /// Schedule80GGCJSon.Schedule80GGCDetailsJSon.
            /// </summary>
            public class Schedule80GGCJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Schedule80GGCDetailsJSon> Schedule80GGCDetails { get; set; }
                        public Int64 TotalDonationAmtCash80GGC { get; set; }
                        public Int64 TotalDonationAmtOtherMode80GGC { get; set; }
                        public Int64 TotalDonationsUs80GGC { get; set; }
                        public Int64 TotalEligibleDonationAmt80GGC { get; set; }

                public class Schedule80GGCDetailsJSon
                {
                    /// <summary>
                    /// DonationDate is kept as a string, so no date format is checked or converted.
                    /// It is written back exactly as set.
                    /// </summary>
                    public string DonationDate { get; set; }
                    public Int64 DonationAmtCash { get; set; }
                    public Int64 DonationAmtOtherMode { get; set; }
                    public string TransactionRefNum { get; set; }
                    public string IFSCCode { get; set; }
                    /// <summary>
                    /// DonationAmt and EligibleDonationAmt are not derived from the cash and
                    /// other-mode amounts above, so each must be set separately.
                    /// </summary>
                    public Int64 DonationAmt { get; set; }
                    public Int64 EligibleDonationAmt { get; set; }
                }
            }
            /// <summary>
            /// This is a flat record of strings and one amount. Dates and years stay plain strings,
            /// and AmtDedCurAY is always written, as 0 when unset.
            /// </summary>
            public class Schedule80IACJSon
            {
                public string DateIncrpStrup { get; set; }
                public string NatureOfBusiness { get; set; }
                public string InterMnstBoardCertNum { get; set; }
                public string FstAYDeduction { get; set; }
                public Int64 AmtDedCurAY { get; set; }
            }

            
            public class Schedule80LAJson
            {
                /// <summary>
                /// A null list is omitted and an empty list is written as []. Total is a stored
                /// figure and is not summed from the entries' AmtDedCurAY values.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80LADtlsJSon> Schedule80LADtls { get; set; }
                public Int64 Total { get; set; }

                public class Schedule80LADtlsJSon
                {
                   
                    public string SubSecDedClmd { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json looks for a public bool method named ShouldSerialize plus
                    /// the property name and calls it before writing that property. Returning false
                    /// for null or empty leaves the key out. For example, SubSecDedClmd = "" omits
                    /// the key, while " " is still written, because only null and empty are tested.
                    /// The method plays no part when reading.
                    /// </summary>
                    public bool ShouldSerializeSubSecDedClmd()
                    {
                        if (string.IsNullOrEmpty(SubSecDedClmd))
                            return false;
                        return true;
                    }
                    public string EntityType { get; set; }
                    /// <summary>
                    /// The same rule applies to EntityType. Every string property in this class has
                    /// its own such method, and removing one lets an empty value reach the output
                    /// as "" or null.
                    /// </summary>
                    public bool ShouldSerializeEntityType()
                    {
                        if (string.IsNullOrEmpty(EntityType))
                            return false;
                        return true;
                    }

                    public string IncmTypeUnt { get; set; }
                    public bool ShouldSerializeIncmTypeUnt()
                    {
                        if (string.IsNullOrEmpty(IncmTypeUnt))
                            return false;
                        return true;
                    }
                    public string RegGNTAuth { get; set; }
                    public bool ShouldSerializeRegGNTAuth()
                    {
                        if (string.IsNullOrEmpty(RegGNTAuth))
                            return false;
                        return true;
                    }
                    public string RegDate { get; set; }
                    public bool ShouldSerializeRegDate()
                    {
                        if (string.IsNullOrEmpty(RegDate))
                            return false;
                        return true;
                    }
                    public string RegNumber { get; set; }
                    public bool ShouldSerializeRegNumber()
                    {
                        if (string.IsNullOrEmpty(RegNumber))
                            return false;
                        return true;
                    }

                    public string FstAYDeduction { get; set; }
                    public bool ShouldSerializeFstAYDeduction()
                    {
                        if (string.IsNullOrEmpty(FstAYDeduction))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// AmtDedCurAY has no ShouldSerialize method, so it is always written, as 0
                    /// when unset.
                    /// </summary>
                    public Int64 AmtDedCurAY { get; set; }
                }
            }

            /// <summary>
            /// This class uses the same total property names as Schedule80GGAJSon, ending in 80GGA,
            /// so its JSON keys carry those names too.
            /// </summary>
            public class Schedule80RAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Donationdtlsscirsrchruraldev1JSon> DonationDtlsSciRsrchRuralDev { get; set; }
                public Int64 TotalDonationAmtCash80GGA { get; set; }
                public Int64 TotalDonationAmtOtherMode80GGA { get; set; }
                public Int64 TotalDonationsUs80GGA { get; set; }
                public Int64 TotalEligibleDonationAmt80GGA { get; set; }

            }
            /// <summary>
            /// This donee type and Addressdetail5JSon sit directly in ITRJSon, not inside
            /// Schedule80RAJSon. The shape matches DonationDtlsSciRsrchRuralDevJSon minus
            /// RelevantClauseUndrDedClaimed.
            /// </summary>
            public class Donationdtlsscirsrchruraldev1JSon
            {
                public string NameOfDonee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail5JSon AddressDetail {get; set;}
                public string DoneePAN { get; set; }
                public Int64 DonationAmtCash { get; set; }
                public Int64 DonationAmtOtherMode { get; set; }
                public Int64 DonationAmt { get; set; }
                public Int64 EligibleDonationAmt { get; set; }
            }
                public class Addressdetail5JSon
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public Int64 PinCode { get; set; }
                }

            public class Schedule80_IAJSon
            {

                /// <summary>
                /// Sch80SectionCode is a free string and is not checked against which deduction
                /// blocks below are filled.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iJSon DeductUs80_IA_4_i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_ivJSon DeductUs80_IA_4_iv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_vJSon DeductUs80_IA_4_v { get; set; }
                /// <summary>
                /// TotSchedule80_IA is stored as given, and nothing here sums the DeductAmountSec80
                /// entries into it. For example, entries of 100 and 250 still leave it 0 until 350
                /// is assigned.
                /// </summary>
                public Int64 TotSchedule80_IA { get; set; }

                /// <summary>
                /// These block classes all share one shape: a location or description code plus an
                /// optional amount list. The list element is the nested Sch80DeductAmtDtlsJSon,
                /// which outside code names Schedule80_IAJSon.Sch80DeductAmtDtlsJSon.
                /// </summary>
                public class DeductUs80_IA_4_iJSon
                {
                    public string Sch80LocOrDescCode { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }

                }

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


                public class Sch80DeductAmtDtlsJSon
                {
                    /// <summary>
                    /// Each entry holds a single amount, so a block with several amounts is written
                    /// as a list of one-key objects.
                    /// </summary>
                    public Int64 DeductAmountSec80 { get; set; }
                }
            }

            /// <summary>
            /// This class has the same single member as Schedule80_IAJSon.Sch80DeductAmtDtlsJSon
            /// but is a distinct type. C# names are case-sensitive, so one cannot stand in for the
            /// other without copying.
            /// </summary>
            public class Sch80deductamtdtls
            {
                public Int64 DeductAmountSec80 { get; set; }
            }
                public partial class Schedule80_IBJSon
                {
                    /// <summary>
                    /// Schedule80_IBJSon is partial, so its members may be spread across files. The
                    /// four blocks below are dropped when null, while TotSchedule80_IB is always
                    /// written, as 0 when unset.
                    /// </summary>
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
                    /// Each nested block class repeats the code-plus-amount-list shape used in
                    /// Schedule80_IAJSon. Its element type is written Sch80DeductAmtDtlsJson, with
                    /// a lowercase "son", which is a different name from the nested
                    /// Sch80DeductAmtDtlsJSon in Schedule80_IAJSon.
                    /// </summary>
                    public class DeductBackStatesUs80_IB_4_UndJSon
                    {
                        public string Sch80LocOrDescCode { get; set; }

                        /// <summary>
                        /// A null list is left out on write, and an empty list is written as [],
                        /// the same as in the other blocks.
                        /// </summary>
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

                    /// <summary>
                    /// This type shares the 11A suffix with DeductFruitVegUs80_IB_11A_UndJSon but
                    /// is separate and has its own property above. Both blocks can therefore be
                    /// filled at once, each under its own JSON key.
                    /// </summary>
                    public class DeductFoodGrainUs80_IB_11A_UndJSon
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                       
                    }
                }
        }
    }
}
