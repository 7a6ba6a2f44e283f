using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System.Linq;

namespace BriteRex.API21
{
    public partial class ITR6U_22MainJson
    {
        public partial class ITRJSon
        {
            #region ScheduleSPI

            public partial class Don100PercentApprReqdJSon
            {
                // SCHEDULE-SPI Donations entitled for 100% deduction without qualifying limit, (Mode OTHER THAN Cash)
                public long TotDon100PercentApprReqdOtherMode { get; set; }
                /// <summary>
                /// These longs have no null handling, so a Don100PercentApprReqdJSon that is
                /// written always carries all three totals, defaulting to 0.
                /// </summary>
                public long TotDon100Percent { get; set; }
                public long TotElgDon100Percent { get; set; }
            }

            public class Doneedetail2JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                /// <summary>
                /// A null address removes the whole AddressDetail object from this donee entry. The
                /// other fields are still written, the strings as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail2JSon AddressDetail { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                /// <summary>
                /// DonationAmt is stored, not derived. It is expected to equal cash plus other
                /// mode, for example 300 + 700 = 1000, and the caller has to keep it that way.
                /// </summary>
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }
            }

            public class Addressdetail2JSon
            {
                //SCHEDULE-SPI Donations entitled for 100% deduction without qualifying limit, (Mode OTHER THAN Cash) (address detail of donee)
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// PinCode is a number, so leading zeros are not kept and an unset value is written
                /// as 0.
                /// </summary>
                public long PinCode { get; set; }
            }

            public class Don50PercentApprReqdJSon
            {
                //SCHEDULE-SPI Donations entitled for 50 % deduction without qualifying limit
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Doneedetail3JSon> DoneeDetail { get; set; }
                public long TotDon50PercentApprReqdCash { get; set; }
                public long TotDon50PercentApprReqdOtherMode { get; set; }
                /// <summary>
                /// This total is set separately from the list. With cash 200 and other mode 800 it
                /// would be 1000. The eligible total is also a separate field, so keep the two
                /// consistent when editing.
                /// </summary>
                public long TotDon50PercentApprReqd { get; set; }
                public long TotElgDon50PercentApprReqd { get; set; }
            }

            public class Doneedetail3JSon
            {
                public string DoneeName { get; set; }
                public string DoneePAN { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail3JSon AddressDetail { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long DonationElgAmt { get; set; }
            }

            public class Addressdetail3JSon
            {
                //SCHEDULE-SPI Donations entitled for 50 % deduction without qualifying limit (address detail of donee)
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            #endregion

            #region Schedule80GGA

            // Schedule: 80GGA - Donations for Scientific Research or Rural Development
            public class Schedule80GGAJSon
            {
                /// <summary>
                /// Leaving the list null removes the DonationDtlsSciRsrchRuralDev key from the
                /// output. An empty list is not null, so it is written as []. Set the list to null,
                /// not to an empty list, when a section should be left out.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJSon> DonationDtlsSciRsrchRuralDev { get; set; }
                /// <summary>
                /// These totals are not calculated from the list. Whoever fills in the list must
                /// also set them, for example with cash 1000 and other mode 4000 giving
                /// TotalDonationsUs80GGA 5000. Unset totals stay 0.
                /// </summary>
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
            }

            public class DonationDtlsSciRsrchRuralDevJSon
            {
                /// <summary>
                /// This is a plain string and its value is written exactly as set. Nothing here
                /// checks which clauses are allowed.
                /// </summary>
                public string RelevantClauseUndrDedClaimed { get; set; }
                public string NameOfDonee { get; set; }
                /// <summary>
                /// A null address drops the AddressDetail key. The amount fields are still written,
                /// as 0 when unset.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail4JSon AddressDetail { get; set; }
                public string DoneePAN { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long EligibleDonationAmt { get; set; }
            }

            public class Addressdetail4JSon
            {
                // Schedule: 80GGA - Donations for Scientific Research or Rural Development (Address of Donee)
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// This PinCode is an int, while the other address classes use long. A value read
                /// into it must fit the int range, otherwise deserialization fails.
                /// </summary>
                public int PinCode { get; set; }
            }
            #endregion

            #region Schedule80RRB

            /// <summary>
            /// The JSON keys of this class are the same 80GGA total names that Schedule80GGAJSon
            /// uses, so both classes produce the same set of total fields. Renaming a property here
            /// changes the key that gets written.
            /// </summary>
            public class Schedule80RAJSon
            {
                /// <summary>
                /// Only this list is marked to drop when null. The four totals below are longs, so
                /// they are always written, and an empty schedule still outputs them as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Donationdtlsscirsrchruraldev1JSon> DonationDtlsSciRsrchRuralDev { get; set; }
                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }
            }

            public class Donationdtlsscirsrchruraldev1JSon
            {
                public string NameOfDonee { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Addressdetail5JSon AddressDetail { get; set; }
                public string DoneePAN { get; set; }
                public long DonationAmtCash { get; set; }
                public long DonationAmtOtherMode { get; set; }
                public long DonationAmt { get; set; }
                public long EligibleDonationAmt { get; set; }
            }

            public class Addressdetail5JSon
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }

            #endregion

            #region Schedule80IA
            //Schedule 80-IA - Deductions in respect of profits and gains by certain industrial undertakings
            //other than infrastructure development undertakings , etc .
            //80-IA(4)(i) Enterprises carrying wholly owned business of developing an operating and maintaining a 
            //Special Economic Zone (SEZ)

            public class Schedule80_IAJSon
            {
                /// <summary>
                /// The section code is written even when it is null. Only the sub-section objects
                /// below are left out when they are null.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                /// <summary>
                /// Each sub-section that is left null is left out, so only the sub-sections that
                /// were filled in appear under this schedule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_iJSon DeductUs80_IA_4_i { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_ivJSon DeductUs80_IA_4_iv { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUs80_IA_4_vJSon DeductUs80_IA_4_v { get; set; }
                /// <summary>
                /// The schedule total is not summed from the Sch80DeductAmtDtls entries. It must be
                /// set by the caller, for example entries 500 and 1500 give 2000.
                /// </summary>
                public long TotSchedule80_IA { get; set; }

                public class DeductUs80_IA_4_iJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    //Enterprises carrying wholly owned business of developing an operating and maintaining a Special Economic Zone (SEZ)
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }

                //80-IA(4)(ii) Enterprises carrying on the business of developing, developing and 
                //operating business of developing an operating and maintaining Special Economic Zone (SEZ)

                public class DeductUs80_IA_4_iiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }

                //80-IA(4)(iii) Nehru Telecommunication Infrastructure Development and Growth Centres, 
                //North Eastern Electric Power System, Dedicated Freight Corridor

                public class DeductUs80_IA_4_iiiJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }

                //80-IA(4)(iv) Any enterprise which develops, develops and operates or maintains and operates 
                //any infrastructure facility. It is a general deduction and does not pertain to a particular industry
                public class DeductUs80_IA_4_ivJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }

                //80-IA(4)(v) Any undertaking which starts operating airport, port, inland waterway mode of transport, 
                //rapid transport system or satellite launch vehicle at any time on or after 1st April 2017.

                public class DeductUs80_IA_4_vJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJSon> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// This nested class is separate from the top-level Sch80deductamtdtls, and a
                /// property declared in this class refers to this one. Both produce the same JSON
                /// key, DeductAmountSec80.
                /// </summary>
                public class Sch80DeductAmtDtlsJSon
                {
                    public long DeductAmountSec80 { get; set; }
                }
            }
            #endregion

            /// <summary>
            /// This is a top-level class with a single amount, and it produces the same JSON shape
            /// as the nested Sch80DeductAmtDtls classes.
            /// </summary>
            public class Sch80deductamtdtls
            {
                public long DeductAmountSec80 { get; set; }
            }

            #region Schedule80IB

            //Schedule 80-IB - Deductions in respect of profits and gains from certain industrial 
            //undertakings other than infrastructure development undertakings  

            public class Schedule80_IBJSon
            {
                /// <summary>
                /// As in the other Chapter VI-A schedules, this string is always written and the
                /// sub-sections are left out when null.
                /// </summary>
                public string Sch80SectionCode { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductJKLocUs80_IB_4_UndJSon DeductJKLocUs80_IB_4_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductMinOilUs80_IB_9_UndJSon DeductMinOilUs80_IB_9_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductHousUs80_IB_10_UndJSon DeductHousUs80_IB_10_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFruitVegUs80_IB_11A_UndJSon DeductFruitVegUs80_IB_11A_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductFoodGrainUs80_IB_11A_UndJSon DeductFoodGrainUs80_IB_11A_Und { get; set; }
                /// <summary>
                /// This total is kept by the caller and is not checked against the amounts in the
                /// sub-sections.
                /// </summary>
                public long TotSchedule80_IB { get; set; }

                //80-IB(4) Deduction in respect of any profits and gains by certain industrial undertakings other infrastructure 
                //development undertakings (in Jammu & Kashmir, or a district affected by Left Wing Extremism) 

                public class DeductJKLocUs80_IB_4_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    /// <summary>
                    /// A null list drops the key, but Sch80LocOrDescCode is still written, as null
                    /// when it is unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                //80-IB(4) Deduction in respect of any profits and gains by certain industrial undertakings other infrastructure 
                //development undertakings  (in States of Himachal Pradesh, Uttarakhand, 
                //North-eastern States (except Assam) and Sikkim
                public class DeductBackStatesUs80_IB_4_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                //80-IB(5) Deduction in respect of profits and gains by undertaking 
                //from the business of hotel located in specified district

                public class DeductBackDisttUs80_IB_5_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                //80-IB(7A) Deduction in respect of profits and gains by undertaking 
                //developing multiplex theatre located in specified area

                public class DeductMultiplexUs80_IB_7A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                //80-IB(7B) Deduction in respect of profits and gains by undertaking 
                //developing and building in any part of India and convention centre including 
                //two or three Star Hotel in an area as notified by the CBDT

                public class DeductConvCentUs80_IB_7B_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                //80-IB(8A) Deduction in respect of profits and gains by an undertaking 
                //from the business of operating and maintaining the wind mill

                public class DeductCmpnyCarryUs80_IB_8A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                //80-IB(9) Deduction in respect of profits and gains by an undertaking 
                //from the business of developing, maintaining and operating a new oil pipeline

                public class DeductMinOilUs80_IB_9_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }
                //80-IB(10) Deduction in respect of profits and gains by an undertaking 
                //from the business of developing, and building housing projects

                public class DeductHousUs80_IB_10_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                //80-IB(11) Deduction in respect of profits and gains by an undertaking 
                //from the business of cold chain facility
                public class DeductColdChainUs80_IB_11_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                //80-IB(11A) Deduction in respect of profits and gains by an undertaking 
                //from the business of processing, preservation and packaging of fruits, vegetables, 
                //fish, meat, poultry, meat, meat products, marine and diary products

                public class DeductFruitVegUs80_IB_11A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                //80-IB(11A) Deduction in respect of profits and gains by an undertaking 
                //from the business of warehousing for storage of fond grains

                public class DeductFoodGrainUs80_IB_11A_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                //80-IB(11B) Deduction in respect of profits and gains by an undertaking 
                //from the business of hospital in rural area

                public class DeductRurHospUs80_IB_11B_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                //80-IB(11C) Deduction in respect of profits and gains by an undertaking 
                //from the business of hospital in any area (other than excepted)

                public class DeductHospAnyAreaUs80IB_11C_UndJSon
                {
                    public string Sch80LocOrDescCode { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                }

                /// <summary>
                /// Inside Schedule80_IBJSon the name Sch80DeductAmtDtlsJson resolves to this nested
                /// class. Schedule80_ICJSon declares its own class with the same name, so the two
                /// are different types that cannot be assigned to each other.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public long DeductAmountSec80 { get; set; }
                }
            }
            #endregion

            #region Schedule80IC

            //Schedule 80-IC - Special provision in respect of units located in Sikkim , 
            //Hilly Area of Himachal Pradesh or Uttarakhand and certain north-eastern States
            public class Schedule80_ICJSon
            {
                public string Sch80SectionCode { get; set; }

                /// <summary>
                /// A state sub-section that is left null is left out of the 80-IC schedule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInSikkim_UndJSon DeductInSikkim_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInHimachalP_UndJSon DeductInHimachalP_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInUttaranchal_UndJSon DeductInUttaranchal_Und { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductInNorthEastJSon DeductInNorthEast { get; set; }
                /// <summary>
                /// This total is set apart from the state sub-sections, including
                /// TotDeductInNorthEast. Nothing here adds them up.
                /// </summary>
                public long TotSchedule80_IC { get; set; }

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
                /// Every Sch80DeductAmtDtlsJson list in Schedule80_ICJSon, including those in
                /// DeductInNorthEastJSon, resolves to this class because nested classes are looked
                /// up from the innermost scope outward. Moving a list type out of this class
                /// changes which type it binds to.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    public long DeductAmountSec80 { get; set; }
                }

                public class DeductInNorthEastJSon
                {
                    /// <summary>
                    /// A state left null is dropped. TotDeductInNorthEast is always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Assam_UndJson Assam_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Manipur_UndJson Manipur_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Mizoram_UndJson Mizoram_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Meghalaya_UndJson Meghalaya_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Nagaland_UndJson Nagaland_Und { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public Tripura_UndJson Tripura_Und { get; set; }
                    /// <summary>
                    /// This is set by the caller. For example, Assam 1000 and Tripura 500 would
                    /// need 1500 here. It is written as 0 when it is not set.
                    /// </summary>
                    public long TotDeductInNorthEast { get; set; }
                    public class Assam_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class ArunachalPradesh_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class Manipur_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class Mizoram_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class Meghalaya_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class Nagaland_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    public class Tripura_UndJson
                    {
                        public string Sch80LocOrDescCode { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }
            }
            #endregion

            #region ScheduleVIA            
            public partial class ScheduleVIAJSon
            {
                /// <summary>
                /// Each of the two Chapter VI-A blocks is left out when it is null, so a return
                /// without them carries neither key.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public UsrDeductUndChapVIAJSon UsrDeductUndChapVIA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductUndChapVIAJSon DeductUndChapVIA { get; set; }
                public partial class UsrDeductUndChapVIAJSon
                {
                    /// <summary>
                    /// These section amounts are longs and are written as 0 when unset. Within the
                    /// block, 0 and a missing amount cannot be told apart.
                    /// </summary>
                    public long Section80G { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGB { get; set; }
                    public long Section80GGC { get; set; }
                    /// <summary>
                    /// This total is stored and not computed from the section fields, so whoever
                    /// sets the section amounts must update it as well.
                    /// </summary>
                    public long TotPartBchapterVIA { get; set; }
                    public long Section80IA { get; set; }
                }
            }
            #endregion
        }
    }

}
