/*
 * Maps the income-tax donation schedules (80G, 80GGA, 80RA) and the section 80-IA, 80-IB and 80-IC
 * deduction schedules onto plain classes nested in ITR6U_23MainJson.ITRJSon. These classes have no
 * logic, so Newtonsoft.Json does all reading and writing of the JSON. Each schedule holds optional
 * blocks, each block holds a list of donee or amount rows plus long totals, and donee rows can
 * hold an address object. Properties marked NullValueHandling.Ignore are left out of written JSON
 * when null and skipped when the input holds null. Unmarked strings and objects are written as
 * null under default settings.
 */
namespace BriteRex.API21
{
    using Newtonsoft.Json;
    using System.Collections.Generic;


    public partial class ITR6U_23MainJson
    {
     public partial class ITRJSon
        {
               public partial class Schedule80GJSon
    {       [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Don100PercentApprReqdJSon Don100PercentApprReqd { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Don50PercentApprReqdJSon Don50PercentApprReqd { get; set; }

            /// <summary>
            /// These totals are independent auto-properties, and nothing here derives
            /// TotalDonationsUs80G from the cash and other-mode figures. For example, 1500 cash and
            /// 2500 other mode are written next to whatever TotalDonationsUs80G holds, which is 0
            /// if it was never set. Being value types, the totals are always written. A JSON null
            /// for an unmarked long makes Newtonsoft throw during deserialization rather than leave
            /// 0.
            /// </summary>
            public long TotalDonationsUs80GCash { get; set; }

            public long TotalDonationsUs80GOtherMode { get; set; }

            public long TotalDonationsUs80G { get; set; }

            public long TotalEligibleDonationsUs80G { get; set; }
    }

    /// <summary>
    /// Has the same shape as Don100PercentApprReqdJSon but is a separate type, so one cannot be
    /// assigned where the other is expected and data must be copied field by field. Its two
    /// grand-total names match that class, while its cash and other-mode names differ, so those
    /// JSON keys differ.
    /// </summary>
    public class Don100PercentJSon
    {
        /// <summary>
        /// A null list is dropped from the output, but an empty list is still written as [].
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<DoneeDetailJSon> DoneeDetail { get; set; }

        public long TotDon100PercentCash { get; set; }

        public long TotDon100PercentOtherMode { get; set; }

        public long TotDon100Percent { get; set; }

        public long TotElgDon100Percent { get; set; }
    }

    /// <summary>
    /// Donee row for Don100PercentJSon. DoneeName and DoneePAN lack the ignore attribute, so a null
    /// name or PAN is written as a JSON null rather than omitted.
    /// </summary>
    public class DoneeDetailJSon
    {
        public string DoneeName { get; set; }

        public string DoneePAN { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public AddressDetailJSon AddressDetail { get; set; }

        public long DonationAmtCash { get; set; }

        public long DonationAmtOtherMode { get; set; }

        /// <summary>
        /// The serializer accepts any combination of figures, so a row with cash 2000, other mode
        /// 3000 and DonationAmt 4000 round-trips unchanged.
        /// </summary>
        public long DonationAmt { get; set; }

        public long DonationElgAmt { get; set; }
    }

    /// <summary>
    /// This address shape is repeated as Addressdetail1JSon through Addressdetail5JSon. Each copy
    /// is a distinct type, so an address object cannot move between donee row types without
    /// copying.
    /// </summary>
    public class AddressDetailJSon
    {
        public string AddrDetail { get; set; }

        public string CityOrTownOrDistrict { get; set; }

        public string StateCode { get; set; }

        /// <summary>
        /// An absent PinCode stays 0, so 0 cannot be told apart from a missing pin.
        /// </summary>
        public long PinCode { get; set; }
    }

    /// <summary>
    /// Its totals carry a NoApprReqd suffix, so its JSON keys differ from those of
    /// Don50PercentApprReqdJSon even though the fields line up one to one.
    /// </summary>
    public class Don50PercentNoApprReqdJSon
    {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<Doneedetail1JSon> DoneeDetail { get; set; }

        public long TotDon50PercentNoApprReqdCash { get; set; }

        public long TotDon50PercentNoApprReqdOtherMode { get; set; }

        public long TotDon50PercentNoApprReqd { get; set; }

        public long TotElgDon50PercentNoApprReqd { get; set; }
    }

    public class Doneedetail1JSon
    {
        public string DoneeName { get; set; }

        public string DoneePAN { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public Addressdetail1JSon AddressDetail { get; set; }

        public long DonationAmtCash { get; set; }

        public long DonationAmtOtherMode { get; set; }

        public long DonationAmt { get; set; }

        public long DonationElgAmt { get; set; }
    }

    public class Addressdetail1JSon
    {
        public string AddrDetail { get; set; }

        public string CityOrTownOrDistrict { get; set; }

        public string StateCode { get; set; }

        public long PinCode { get; set; }
    }

    /// <summary>
    /// Type of Schedule80GJSon.Don100PercentApprReqd. Its grand-total names TotDon100Percent and
    /// TotElgDon100Percent are shared with Don100PercentJSon.
    /// </summary>
    public class Don100PercentApprReqdJSon
    {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<Doneedetail2JSon> DoneeDetail { get; set; }

        public long TotDon100PercentApprReqdCash { get; set; }

        public long TotDon100PercentApprReqdOtherMode { get; set; }

        public long TotDon100Percent { get; set; }

        public long TotElgDon100Percent { get; set; }
    }

    public class Doneedetail2JSon
    {
        public string DoneeName { get; set; }

        public string DoneePAN { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public Addressdetail2JSon AddressDetail { get; set; }

        public long DonationAmtCash { get; set; }

        public long DonationAmtOtherMode { get; set; }

        public long DonationAmt { get; set; }

        public long DonationElgAmt { get; set; }
    }

    public class Addressdetail2JSon
    {
        public string AddrDetail { get; set; }

        public string CityOrTownOrDistrict { get; set; }

        public string StateCode { get; set; }

        public long PinCode { get; set; }
    }

    /// <summary>
    /// Type of Schedule80GJSon.Don50PercentApprReqd. Its rows are Doneedetail3JSon, the only donee
    /// row here with an ArnNbr.
    /// </summary>
    public class Don50PercentApprReqdJSon
    {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<Doneedetail3JSon> DoneeDetail { get; set; }

        public long TotDon50PercentApprReqdCash { get; set; }

        public long TotDon50PercentApprReqdOtherMode { get; set; }

        public long TotDon50PercentApprReqd { get; set; }

        public long TotElgDon50PercentApprReqd { get; set; }
    }

    public class Doneedetail3JSon
    {
        public string DoneeName { get; set; }

        public string DoneePAN { get; set; }

        /// <summary>
        /// ArnNbr is omitted when null. AddressDetail below has no ignore attribute, unlike the
        /// other donee rows, so a row without an address is written with AddressDetail set to null.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public string ArnNbr { get; set; }

        public Addressdetail3JSon AddressDetail { get; set; }

        public long DonationAmtCash { get; set; }

        public long DonationAmtOtherMode { get; set; }

        public long DonationAmt { get; set; }

        public long DonationElgAmt { get; set; }
    }

    public class Addressdetail3JSon
    {
        public string AddrDetail { get; set; }

        public string CityOrTownOrDistrict { get; set; }

        public string StateCode { get; set; }

        public long PinCode { get; set; }
    }

    /// <summary>
    /// Each row here also carries RelevantClauseUndrDedClaimed as a free string, and no other row
    /// type has it. The four totals are set independently of the rows.
    /// </summary>
    public class Schedule80GGAJSon
    {
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<DonationDtlsSciRsrchRuralDevJSon> DonationDtlsSciRsrchRuralDev { get; set; }

        public long TotalDonationAmtCash80GGA { get; set; }

        public long TotalDonationAmtOtherMode80GGA { get; set; }

        public long TotalDonationsUs80GGA { get; set; }

        public long TotalEligibleDonationAmt80GGA { get; set; }
    }

    public class DonationDtlsSciRsrchRuralDevJSon
    {
        public string RelevantClauseUndrDedClaimed { get; set; }

        public string NameOfDonee { get; set; }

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
        public string AddrDetail { get; set; }

        public string CityOrTownOrDistrict { get; set; }

        public string StateCode { get; set; }

        /// <summary>
        /// PinCode is int only in this address copy. A pin above 2147483647 in the input makes
        /// deserialization fail, while the long pins of the other copies accept it.
        /// </summary>
        public int PinCode { get; set; }
    }

    /// <summary>
    /// Shaped like Schedule80GGAJSon, and its totals use the same names ending in 80GGA, so both
    /// schedules read and write identical total keys. Its rows lack the relevant-clause field.
    /// </summary>
    public class Schedule80RAJSon
    {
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
     /// <summary>
     /// Holds a section code, up to three optional sub-blocks that are each dropped when null, and
     /// TotSchedule80_IA. No code here derives that total from the sub-block amounts.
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

        public long TotSchedule80_IA { get; set; }

     /// <summary>
     /// Every sub-block type nested in this schedule pairs a location or description code with a
     /// list of amount rows. They have identical shapes but are still distinct types.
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

    /// <summary>
    /// Nested in Schedule80_IAJSon, so the sub-blocks above bind to it. Names are case-sensitive,
    /// so it is a different type from the Sch80DeductAmtDtlsJson classes nested in the 80-IB and
    /// 80-IC schedules, though all of them share the DeductAmountSec80 field.
    /// </summary>
    public class Sch80DeductAmtDtlsJSon
    {
        public long DeductAmountSec80 { get; set; }
    }
     }

    /// <summary>
    /// Declared directly in ITRJSon rather than inside a schedule, with the same single long field.
    /// Its JSON key is also DeductAmountSec80, so the same JSON text fits either type.
    /// </summary>
    public class Sch80deductamtdtls
    {
        public long DeductAmountSec80 { get; set; }
    }
     /// <summary>
     /// Holds optional blocks for clauses 9, 10 and 11A, each omitted when null, plus a total that
     /// nothing here computes from them.
     /// </summary>
     public class Schedule80_IBJSon
    {
        public string Sch80SectionCode { get; set; }

       [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public DeductMinOilUs80_IB_9_UndJSon DeductMinOilUs80_IB_9_Und { get; set; }

       [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public DeductHousUs80_IB_10_UndJSon DeductHousUs80_IB_10_Und { get; set; }

       /// <summary>
       /// The fruit-and-vegetable and food-grain blocks both belong to clause 11A, but they are
       /// separate properties with separate types, so each gets its own JSON key.
       /// </summary>
       [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public DeductFruitVegUs80_IB_11A_UndJSon DeductFruitVegUs80_IB_11A_Und { get; set; }

       [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public DeductFoodGrainUs80_IB_11A_UndJSon DeductFoodGrainUs80_IB_11A_Und { get; set; }
    

        public long TotSchedule80_IB { get; set; }

      /// <summary>
      /// This and the following sub-block types all share one shape: a code string and an ignorable
      /// list of amount rows typed by the class nested at the end of this schedule.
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
    /// Every sub-block nested in Schedule80_IBJSon resolves Sch80DeductAmtDtlsJson to this class,
    /// because a nested name is found before one in an outer scope. It is a different type from the
    /// like-named class in Schedule80_ICJSon.
    /// </summary>
    public class Sch80DeductAmtDtlsJson
    {
        public long DeductAmountSec80 { get; set; }
    }
     }

     public partial class Schedule80_ICJSon
    {
        /// <summary>
        /// Schedule80_ICJSon is partial, so other declarations with that name merge into this type.
        /// This part holds a section code, four optional region blocks and a total.
        /// </summary>
        public string Sch80SectionCode { get; set; }

       [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public DeductInSikkim_UndJSon DeductInSikkim_Und { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public DeductInHimachalP_UndJSon DeductInHimachalP_Und { get; set; }
 
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public DeductInUttaranchal_UndJSon DeductInUttaranchal_Und { get; set; }

        /// <summary>
        /// Unlike the three single-state blocks, the north-east block is a container of per-state
        /// blocks with its own total.
        /// </summary>
        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public DeductInNorthEastJSon DeductInNorthEast { get; set; }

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
    /// Bound by the Sikkim, Himachal and Uttaranchal blocks and by Assam_UndJson, because name
    /// lookup walks outward through the enclosing types and reaches this class before any outer
    /// declaration. A declaration of the same name in a closer scope would take precedence.
    /// </summary>
    public class Sch80DeductAmtDtlsJson
    {
        public long DeductAmountSec80 { get; set; }
    }

    public partial class DeductInNorthEastJSon
    {
        /// <summary>
        /// Each state block is optional and left out when null. TotDeductInNorthEast is a plain
        /// long that no code here sums from the states.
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

        public long TotDeductInNorthEast { get; set; }

        /// <summary>
        /// Same code-plus-amount-list shape as the single-state blocks of Schedule80_ICJSon.
        /// </summary>
        public class Assam_UndJson
        {
        public string Sch80LocOrDescCode { get; set; }

        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
        }

         public partial class ArunachalPradesh_UndJson
      {
        /// <summary>
        /// This partial class declares only the code string here. When reading, Newtonsoft by
        /// default skips JSON keys that no member of the type maps to.
        /// </summary>
        public string Sch80LocOrDescCode { get; set; }
      }
         }
   }
}
}
}
