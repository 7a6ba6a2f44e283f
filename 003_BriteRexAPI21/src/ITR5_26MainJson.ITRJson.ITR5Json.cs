using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR5_26MainJson
    {
        /// <summary>
        /// ITRJson Details Defined
        /// </summary>
        public partial class ITRJson
        {
            /// <summary>
            /// ITR5Json Details Defined
            /// </summary>
            public partial class ITR5Json
            {
                /// <summary>
                /// Schedule 80-IA
                /// </summary>
                public partial class Schedule80_IAJson
                {
                    /// <summary>
                    /// Deduction Us 80-IA
                    /// </summary>
                    public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }
                    /// <summary>
                    /// Total of  Schedule 80-IA
                    /// </summary>
                    public long TotSchedule80_IA { get; set; }
                    /// <summary>
                    /// 4.(i) Deduction eligible for undertakings located in Assam.
                    /// </summary>
                    public class DeductUs80_IA_4_iJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Assam to Undertaking located in Tripura
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    /// <summary>
                    /// 4.(ii) Deduction eligible for undertakings located in Arunachal Pradesh.
                    /// </summary>
                    public class DeductUs80_IA_4_iiJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Assam to Undertaking located in Tripura
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    /// <summary>
                    /// 4.(iii) Deduction eligible for undertakings located in Manipur.
                    /// </summary>
                    public class DeductUs80_IA_4_iiiJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Assam to Undertaking located in Tripura
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    /// <summary>
                    /// 4.(iv) Deduction eligible for undertakings located in Mizoram.
                    /// </summary>
                    public class DeductUs80_IA_4_ivJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Assam to Undertaking located in Tripura
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    /// <summary>
                    /// 4.(v) Deduction eligible for undertakings located in Meghalaya.
                    /// </summary>
                    public class DeductUs80_IA_4_vJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Assam to Undertaking located in Tripura
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }
                /// <summary>
                /// Only DeductFruitVegUs80_IB_11A_Und is marked to ignore nulls. The other child
                /// objects are written as null when unset under default serializer settings.
                /// TotSchedule80_IB is always written and is not computed from the children here.
                /// </summary>
                public class Schedule80_IBJson
                {
                    /// <summary>
                    /// Code defining section
                    /// </summary>
                    public string Sch80SectionCode { get; set; }                   
                    /// <summary>
                    /// Deduction eligible in jammu kashmir
                    /// </summary>
                    public DeductJKLocUs80_IB_4_UndJson DeductJKLocUs80_IB_4_Und { get; set; }
                    /// <summary>
                    /// Deduction eligible Mineral oil
                    /// </summary>
                    public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }
                    /// <summary>
                    /// Deduction eligible of housing projects
                    /// </summary>
                    public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }
                    /// <summary>
                    /// Fruits And Vegetables Attached To Undertakings
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }
                    /// <summary>
                    /// Food Grains attached to Undertakings
                    /// </summary>
                    public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }
                   /// <summary>
                   /// Total of Schedule 80-IB
                   /// </summary>
                    public long TotSchedule80_IB { get; set; }
                    /// <summary>
                    /// 4 DeductJ&amp;KLocUs80-IB-4
                    /// </summary>
                    public class DeductJKLocUs80_IB_4_UndJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Jammu Kashmir to Undertaking located in islands
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// 7.(a) Deduction eligible for undertakings located in Multiplex theatre built anywhere in India.
                    /// </summary>
                    public class DeductMultiplexUs80_IB_7A_UndJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Jammu Kashmir to Undertaking located in islands
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// 7(b) Deduction eligible for undertakings located in Convention centre built anywhere in India.
                    /// </summary>
                    public class DeductConvCentUs80_IB_7B_UndJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Jammu Kashmir to Undertaking located in islands
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// 9. Deduction eligible for undertakings located in Mineral Oil
                    /// </summary>
                    public class DeductMinOilUs80_IB_9_UndJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Jammu Kashmir to Undertaking located in islands
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// 10. Deduction eligible for Housing Project
                    /// </summary>
                    public class DeductHousUs80_IB_10_UndJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Jammu Kashmir to Undertaking located in islands
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// (a) Deduction eligible for Fruits and Veg Attached
                    /// </summary>
                    public class DeductFruitVegUs80_IB_11A_UndJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Jammu Kashmir to Undertaking located in islands
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// 11(a) Deduction eligible for Food Grains Attached
                    /// </summary>
                    public class DeductFoodGrainUs80_IB_11A_UndJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Jammu Kashmir to Undertaking located in islands
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// Deduction Rural Hospital 11(b)
                    /// </summary>
                    public class DeductRurHospUs80_IB_11B_UndJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Jammu Kashmir to Undertaking located in islands
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                    /// <summary>
                    /// 11(c)Deduction eligible for undert located in hospital any area
                    /// </summary>
                    public class DeductHospAnyAreaUs80IB_11C_UndJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Jammu Kashmir to Undertaking located in islands
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }
                }
                /// <summary>
                /// Sikkim, Himachal Pradesh and Uttaranchal children are omitted when null.
                /// DeductInNorthEast has no such attribute and is written as null when unset.
                /// TotSchedule80_IC is a plain long that is always written and is held as set.
                /// </summary>
                public class Schedule80_ICJson
                {
                    /// <summary>
                    /// code defining section
                    /// </summary>
                    public string Sch80SectionCode { get; set; }
                    /// <summary>
                    /// Deduction under Chapter VIA deduction under Sec80- IC (3) for Sikkim
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }
                    /// <summary>
                    /// Deduction under Chapter VIA deduction under Sec80- IC (4) for HimachalP
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }
                    /// <summary>
                    /// Deduction under Chapter VIA deduction under Sec80- IC (5) for Uttaranchal
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }
                    /// <summary>
                    /// Deduction under Chapter VIA deduction under Sec80- IC (6) NorthEast
                    /// </summary>
                    public DeductInNorthEastJson DeductInNorthEast { get; set; } 
                    /// <summary>
                    /// Total of Schedule 80-IC
                    /// </summary>
                    public long TotSchedule80_IC { get; set; }

                    /// <summary>
                    /// Deduction under Chapter VIA deduction under Sec80- IC (3) for Sikkim
                    /// </summary>
                    public class DeductInSikkim_UndJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Sikkim to Undertaking located in Nagaland
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    /// <summary>
                    /// Deduction under Chapter VIA deduction under Sec80- IC (4) for HimachalP
                    /// </summary>
                    public class DeductInHimachalP_UndJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Sikkim to Undertaking located in Nagaland
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    /// <summary>
                    /// Deduction under Chapter VIA deduction under Sec80- IC (5) for Uttaranchal
                    /// </summary>
                    public class DeductInUttaranchal_UndJson
                    {
                        /// <summary>
                        /// Code defining Local or Desc
                        /// Refer "Sch80LocOrDesc" type below for values
                        /// Range should be from Undertaking located in Sikkim to Undertaking located in Nagaland
                        /// </summary>
                        public string Sch80LocOrDescCode { get; set; }
                        /// <summary>
                        /// Sch80DeductAmt Details Defined
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                    }

                    /// <summary>
                    /// Deduction under Chapter VIA deduction under Sec80- IC (6) NorthEast
                    /// </summary>
                    public class DeductInNorthEastJson
                    {
                        /// <summary>
                        /// None of the seven state properties carries NullValueHandling.Ignore, so
                        /// an unset state is written as null rather than left out.
                        /// </summary>
                        public Assam_UndJson Assam_Und { get; set; }
                        public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }
                        public Manipur_UndJson Manipur_Und { get; set; }
                        public Mizoram_UndJson Mizoram_Und { get; set; }
                        public Meghalaya_UndJson Meghalaya_Und { get; set; }
                        public Nagaland_UndJson Nagaland_Und { get; set; }
                        public Tripura_UndJson Tripura_Und { get; set; }
                        /// <summary>
                        /// TotDeductInNorthEast is not derived from the state entries in this
                        /// class. It is always written, including 0.
                        /// </summary>
                        public long TotDeductInNorthEast { get; set; }
                        /// <summary>
                        /// Deduction under 6 North East Code Assam
                        /// </summary>
                        public class Assam_UndJson
                        {
                            /// <summary>
                            ///Code defining Local or Desc
                            ///Refer "Sch80LocOrDesc" type below for values
                            ///Range should be from Undertaking located in Assam to Undertaking located in Tripura
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                            /// <summary>
                            /// Sch80DeductAmt Details Defined
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }

                        /// <summary>
                        /// Deduction under 6 North East Code Arunachal Pradesh
                        /// </summary>
                        public class ArunachalPradesh_UndJson
                        {
                            /// <summary>
                            ///Code defining Local or Desc
                            ///Refer "Sch80LocOrDesc" type below for values
                            ///Range should be from Undertaking located in Assam to Undertaking located in Tripura
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                            /// <summary>
                            /// Sch80DeductAmt Details Defined
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }

                        /// <summary>
                        /// Deduction under 6 North East Code Manipur
                        /// </summary>
                        public class Manipur_UndJson
                        {
                            /// <summary>
                            ///Code defining Local or Desc
                            ///Refer "Sch80LocOrDesc" type below for values
                            ///Range should be from Undertaking located in Assam to Undertaking located in Tripura
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                            /// <summary>
                            /// Sch80DeductAmt Details Defined
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }

                        /// <summary>
                        /// Deduction under 6 North East Code Mizoram
                        /// </summary>
                        public class Mizoram_UndJson
                        {
                            /// <summary>
                            ///Code defining Local or Desc
                            ///Refer "Sch80LocOrDesc" type below for values
                            ///Range should be from Undertaking located in Assam to Undertaking located in Tripura
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                            /// <summary>
                            /// Sch80DeductAmt Details Defined
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }

                        /// <summary>
                        /// Deduction under 6 North East Code Meghalaya
                        /// </summary>
                        public class Meghalaya_UndJson
                        {
                            /// <summary>
                            ///Code defining Local or Desc
                            ///Refer "Sch80LocOrDesc" type below for values
                            ///Range should be from Undertaking located in Assam to Undertaking located in Tripura
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                            /// <summary>
                            /// Sch80DeductAmt Details Defined
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }

                        /// <summary>
                        /// Deduction under 6 North East Code Nagaland
                        /// </summary>
                        public class Nagaland_UndJson
                        {
                            /// <summary>
                            ///Code defining Local or Desc
                            ///Refer "Sch80LocOrDesc" type below for values
                            ///Range should be from Undertaking located in Assam to Undertaking located in Tripura
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                            /// <summary>
                            /// Sch80DeductAmt Details Defined
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }

                        /// <summary>
                        /// Deduction under 6 North East Code Tripura
                        /// </summary>
                        public class Tripura_UndJson
                        {
                            /// <summary>
                            ///Code defining Local or Desc
                            ///Refer "Sch80LocOrDesc" type below for values
                            ///Range should be from Undertaking located in Assam to Undertaking located in Tripura
                            /// </summary>
                            public string Sch80LocOrDescCode { get; set; }
                            /// <summary>
                            /// Sch80DeductAmt Details Defined
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Schedule 80-P
                /// </summary>
                public class Schedule80PJson
                {
                    /// <summary>
                    /// 1 (a)
                    /// </summary>
                    public string Sec80P2aiCode { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json finds this method by its name, ShouldSerialize plus the
                    /// property name, and leaves Sec80P2aiCode out of the JSON when it returns
                    /// false. Renaming the property without renaming this method breaks that link
                    /// silently, and the empty code is then written.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiCode()
                    {
                        // IsNullOrEmpty treats null and "" alike, so both are left out. A code of
                        // only spaces, such as " ", is neither, so it is still written.
                        if (string.IsNullOrEmpty(Sec80P2aiCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 80 (2) deduction at sub-clause (i) of clause (a)
                    /// </summary>
                    public long Sec80P2ai { get; set; }
                    /// <summary>
                    /// This is found by name like the other ShouldSerialize methods. A zero amount
                    /// is left out of the output, but any nonzero value is written, including a
                    /// negative one.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ai()
                    {
                        // The test is != 0, not > 0, so a value of -500 still appears in the JSON.
                        // Only an exact zero is dropped.
                        if (Sec80P2ai != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This amount has its own test, separate from Sec80P2ai. For example,
                    /// Sec80P2ai = 0 with Sec80P2aiAmt = 5000 writes only the Sec80P2aiAmt key. So
                    /// a reader of the output cannot count on the two keys appearing together.
                    /// </summary>
                    public long Sec80P2aiAmt { get; set; }
                    /// <summary>
                    /// This omits Sec80P2aiAmt only when it is exactly zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiAmt()
                    {
                        // Negative amounts pass this test and are written.
                        if (Sec80P2aiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The code for sub-clause (ii) is left out when null or "", and is written
                    /// otherwise, whatever the amounts hold.
                    /// </summary>
                    public string Sec80P2aiiCode { get; set; }
                    /// <summary>
                    /// This is bound to Sec80P2aiiCode by name. Both must be renamed together.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiiCode()
                    {
                        // Null and "" are both dropped. A whitespace-only code is kept.
                        if (string.IsNullOrEmpty(Sec80P2aiiCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 80 (2) deduction at sub-clause (ii) of clause (a)
                    /// </summary>
                    public long Sec80P2aii { get; set; }
                    /// <summary>
                    /// Sec80P2aii is dropped only at zero, whatever its code or its Amt partner
                    /// hold.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aii()
                    {
                        // The != 0 test means negative values are written.
                        if (Sec80P2aii != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This pairs with Sec80P2aii by name only. Its omission is decided on its own
                    /// value, so either key may appear without the other.
                    /// </summary>
                    public long Sec80P2aiiAmt { get; set; }
                    /// <summary>
                    /// This omits Sec80P2aiiAmt when it is zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiiAmt()
                    {
                        // Only an exact zero is dropped here.
                        if (Sec80P2aiiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The code for sub-clause (iii) follows the same rule as the other codes: null
                    /// or "" is omitted.
                    /// </summary>
                    public string Sec80P2aiiiCode { get; set; }
                    /// <summary>
                    /// This is bound by name to Sec80P2aiiiCode.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiiiCode()
                    {
                        // A code made only of spaces is still written.
                        if (string.IsNullOrEmpty(Sec80P2aiiiCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 80 (2) deduction at sub-clause (iii) of clause (a)
                    /// </summary>
                    public long Sec80P2aiii { get; set; }
                    /// <summary>
                    /// A zero Sec80P2aiii is left out, and a nonzero one, negative included, is
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiii()
                    {
                        // Only exact zero suppresses the key.
                        if (Sec80P2aiii != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This is decided independently of Sec80P2aiii. For example, 0 and 1200 gives
                    /// just the Amt key.
                    /// </summary>
                    public long Sec80P2aiiiAmt { get; set; }
                    /// <summary>
                    /// This omits Sec80P2aiiiAmt when it is zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiiiAmt()
                    {
                        // Negative amounts are still written.
                        if (Sec80P2aiiiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// 1(b)
                    /// </summary>
                    public string Sec80P2aivCode { get; set; }
                    /// <summary>
                    /// This is found by name. A null or "" Sec80P2aivCode is left out.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aivCode()
                    {
                        // Whitespace-only codes pass this test and are written.
                        if (string.IsNullOrEmpty(Sec80P2aivCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 80 (2) deduction at sub-clause (iv) of clause (a)
                    /// </summary>
                    public long Sec80P2aiv { get; set; }
                    /// <summary>
                    /// Sec80P2aiv is left out only when it is exactly zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aiv()
                    {
                        // The != 0 test keeps negative values in the output.
                        if (Sec80P2aiv != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Omission does not depend on Sec80P2aiv, so the pair can be written
                    /// half-filled.
                    /// </summary>
                    public long Sec80P2aivAmt { get; set; }
                    /// <summary>
                    /// This omits Sec80P2aivAmt at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aivAmt()
                    {
                        // Only zero is dropped.
                        if (Sec80P2aivAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// 1(c)
                    /// </summary>
                    public string Sec80P2avCode { get; set; }
                    /// <summary>
                    /// A null or "" Sec80P2avCode is left out of the JSON.
                    /// </summary>
                    public bool ShouldSerializeSec80P2avCode()
                    {
                        // A code of only spaces is kept.
                        if (string.IsNullOrEmpty(Sec80P2avCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 80 (2) deduction at sub-clause (v) of clause (a)
                    /// </summary>
                    public long Sec80P2av { get; set; }
                    /// <summary>
                    /// Sec80P2av is dropped only at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2av()
                    {
                        // Negative values are written.
                        if (Sec80P2av != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This is decided on its own value, separately from Sec80P2av.
                    /// </summary>
                    public long Sec80P2avAmt { get; set; }
                    /// <summary>
                    /// This omits Sec80P2avAmt when it is zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2avAmt()
                    {
                        // Only an exact zero suppresses it.
                        if (Sec80P2avAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// 1(d)
                    /// </summary>
                    public string Sec80P2aviCode { get; set; }
                    /// <summary>
                    /// A null or "" Sec80P2aviCode is left out.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aviCode()
                    {
                        // Whitespace is not treated as empty here.
                        if (string.IsNullOrEmpty(Sec80P2aviCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 80 (2) deduction at sub-clause (vi) of clause (a)
                    /// </summary>
                    public long Sec80P2avi { get; set; }
                    /// <summary>
                    /// Sec80P2avi is written unless it is exactly zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2avi()
                    {
                        // A negative Sec80P2avi still appears.
                        if (Sec80P2avi != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This is independent of Sec80P2avi. Zero and 300 writes only this key.
                    /// </summary>
                    public long Sec80P2aviAmt { get; set; }
                    /// <summary>
                    /// This omits Sec80P2aviAmt at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aviAmt()
                    {
                        // Negative amounts are kept.
                        if (Sec80P2aviAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// 1(e)
                    /// </summary>
                    public string Sec80P2aviiCode { get; set; }
                    /// <summary>
                    /// A null or "" Sec80P2aviiCode is left out.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aviiCode()
                    {
                        // A code of only spaces is written.
                        if (string.IsNullOrEmpty(Sec80P2aviiCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 80 (2) deduction at sub-clause (vii) of clause (a)
                    /// </summary>
                    public long Sec80P2avii { get; set; }
                    /// <summary>
                    /// Sec80P2avii is dropped only at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2avii()
                    {
                        // The != 0 test writes negatives.
                        if (Sec80P2avii != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Omission is decided separately from Sec80P2avii.
                    /// </summary>
                    public long Sec80P2aviiAmt { get; set; }
                    /// <summary>
                    /// This omits Sec80P2aviiAmt at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2aviiAmt()
                    {
                        // Only exact zero is left out.
                        if (Sec80P2aviiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// 2
                    /// </summary>
                    public string Sec80P2bCode { get; set; }
                    /// <summary>
                    /// Clause (b) follows the same code rule: null or "" is omitted.
                    /// </summary>
                    public bool ShouldSerializeSec80P2bCode()
                    {
                        // Whitespace-only codes are kept.
                        if (string.IsNullOrEmpty(Sec80P2bCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 80 (2) deduction at clause (b)
                    /// </summary>
                    public long Sec80P2b { get; set; }
                    /// <summary>
                    /// Sec80P2b is left out when it is zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2b()
                    {
                        // Negative values still appear.
                        if (Sec80P2b != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This is independent of Sec80P2b, so either key may appear alone.
                    /// </summary>
                    public long Sec80P2bAmt { get; set; }
                    /// <summary>
                    /// This omits Sec80P2bAmt at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2bAmt()
                    {
                        // Only zero is dropped.
                        if (Sec80P2bAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// 81
                    /// </summary>
                    public string Sec80P2ciCode { get; set; }
                    /// <summary>
                    /// A null or "" Sec80P2ciCode is left out.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ciCode()
                    {
                        // A code of spaces is written.
                        if (string.IsNullOrEmpty(Sec80P2ciCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 80 (2) deduction at sub-clause (i) of clause (c)
                    /// </summary>
                    public long Sec80P2ci { get; set; }
                    /// <summary>
                    /// Sec80P2ci is omitted only at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ci()
                    {
                        // Negative values pass.
                        if (Sec80P2ci != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This is decided separately from Sec80P2ci.
                    /// </summary>
                    public long Sec80P2ciAmt { get; set; }
                    /// <summary>
                    /// This omits Sec80P2ciAmt at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ciAmt()
                    {
                        // Only exact zero suppresses it.
                        if (Sec80P2ciAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// 82
                    /// </summary>
                    public string Sec80P2ciiCode { get; set; }
                    /// <summary>
                    /// A null or "" Sec80P2ciiCode is left out.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ciiCode()
                    {
                        // Whitespace is kept.
                        if (string.IsNullOrEmpty(Sec80P2ciiCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 80 (2) deduction at sub-clause (ii) of clause (c)
                    /// </summary>
                    public long Sec80P2cii { get; set; }
                    /// <summary>
                    /// Sec80P2cii is omitted only at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2cii()
                    {
                        // Negatives are written.
                        if (Sec80P2cii != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This is independent of Sec80P2cii.
                    /// </summary>
                    public long Sec80P2ciiAmt { get; set; }
                    /// <summary>
                    /// This omits Sec80P2ciiAmt at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2ciiAmt()
                    {
                        // Only zero is dropped.
                        if (Sec80P2ciiAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// 83
                    /// </summary>
                    public string Sec80P2dCode { get; set; }
                    /// <summary>
                    /// A null or "" Sec80P2dCode is left out.
                    /// </summary>
                    public bool ShouldSerializeSec80P2dCode()
                    {
                        // Whitespace-only codes are still written.
                        if (string.IsNullOrEmpty(Sec80P2dCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 80 (2) deduction at clause (d)
                    /// </summary>
                    public long Sec80P2d { get; set; }
                    /// <summary>
                    /// Sec80P2d is omitted only at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2d()
                    {
                        // A negative Sec80P2d still appears.
                        if (Sec80P2d != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This is decided apart from Sec80P2d.
                    /// </summary>
                    public long Sec80P2dAmt { get; set; }
                    /// <summary>
                    /// This omits Sec80P2dAmt at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2dAmt()
                    {
                        // Only exact zero is left out.
                        if (Sec80P2dAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// 84
                    /// </summary>
                    public string Sec80P2eCode { get; set; }
                    /// <summary>
                    /// A null or "" Sec80P2eCode is left out.
                    /// </summary>
                    public bool ShouldSerializeSec80P2eCode()
                    {
                        // A code of spaces is written.
                        if (string.IsNullOrEmpty(Sec80P2eCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 80 (2) deduction at clause (e)
                    /// </summary>
                    public long Sec80P2e { get; set; }
                    /// <summary>
                    /// Sec80P2e is omitted only at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2e()
                    {
                        // Negatives are kept.
                        if (Sec80P2e != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This is independent of Sec80P2e.
                    /// </summary>
                    public long Sec80P2eAmt { get; set; }
                    /// <summary>
                    /// This omits Sec80P2eAmt at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2eAmt()
                    {
                        // Only zero is dropped.
                        if (Sec80P2eAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// 85
                    /// </summary>
                    public string Sec80P2fCode { get; set; }
                    /// <summary>
                    /// A null or "" Sec80P2fCode is left out.
                    /// </summary>
                    public bool ShouldSerializeSec80P2fCode()
                    {
                        // Whitespace-only codes pass.
                        if (string.IsNullOrEmpty(Sec80P2fCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 80 (2) deduction at clause (f)
                    /// </summary>
                    public long Sec80P2f { get; set; }
                    /// <summary>
                    /// Sec80P2f is omitted only at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2f()
                    {
                        // Negative values are written.
                        if (Sec80P2f != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This is decided separately from Sec80P2f.
                    /// </summary>
                    public long Sec80P2fAmt { get; set; }
                    /// <summary>
                    /// This omits Sec80P2fAmt at zero.
                    /// </summary>
                    public bool ShouldSerializeSec80P2fAmt()
                    {
                        // Only an exact zero is left out.
                        if (Sec80P2fAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The totals have no ShouldSerialize method, so both are always written, even
                    /// as 0. They are held as set and are not summed from the clause fields in this
                    /// class, so the caller must keep them in step.
                    /// </summary>
                    public long Sec80PTotal { get; set; }
                    public long Sec80PTotalAmt { get; set; }
                }
                /// <summary>
                /// Each entry carries one amount. Because the value is a long with no
                /// ShouldSerialize method, a zero entry is still written. An empty list serializes
                /// as [], which differs from a null list that the parent omits when it is marked to
                /// ignore nulls.
                /// </summary>
                public class Sch80DeductAmtDtlsJson
                {
                    /// <summary>
                    /// This is a Deduction Amount Field which can be used in all type of satisfactory undertakings
                    /// </summary>
                    public long DeductAmountSec80 { get; set; }
                }

                /// <summary>
                /// Deductions under Chapter VIA
                /// </summary>
                public class ScheduleVIAJson
                {
                    /// <summary>
                    /// User Entered Deduction Under Chapter VIA
                    /// </summary>
                    public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }
                    /// <summary>
                    /// (Deduction amount as per return - user entered)
                    /// </summary>
                    public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

                    /// <summary>
                    /// These are the user-entered figures. No property here has a ShouldSerialize
                    /// method or an ignore attribute, so every field is written, zeros included.
                    /// TotPartBchapterVIA, TotPartCchapterVIA and TotalChapVIADeductions are stored
                    /// as given and not summed here.
                    /// </summary>
                    public class UsrDeductUndChapVIAJson
                    {
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-G
                        /// </summary>
                        public long Section80G { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-GGA
                        /// </summary>
                        public long Section80GGA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-GGC
                        /// </summary>
                        public long Section80GGC { get; set; }
                        /// <summary>
                        /// Total Part B of Chapter VIA Deduction
                        /// </summary>
                        public long TotPartBchapterVIA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-IA
                        /// </summary>
                        public long Section80IA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-IAB
                        /// </summary>
                        public long Section80IAB { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-IAC
                        /// </summary>
                        public long Section80IAC { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-IB
                        /// </summary>
                        public long Section80IB { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-IBA
                        /// </summary>
                        public long Section80IBA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-IC
                        /// </summary>
                        public long Section80IC { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-JJA
                        /// </summary>
                        public long Section80JJA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-JJAA
                        /// </summary>
                        public long Section80JJAA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-LA Sec 10(4D)
                        /// </summary>
                        public long Section80LA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-LA (1A)
                        /// </summary>
                        public long Section80LA_1A { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-P
                        /// </summary>
                        public long Section80P { get; set; }
                        /// <summary>
                        /// Total Part C of Chapter VIA Deduction
                        /// </summary>
                        public long TotPartCchapterVIA { get; set; }
                        /// <summary>
                        /// Total deduction under Chapter VIA
                        /// </summary>
                        public long TotalChapVIADeductions { get; set; }
                       
                    }
                    /// <summary>
                    /// This has the same field set as UsrDeductUndChapVIAJson, and all fields are
                    /// always written. The totals are held as set, so a caller that changes a
                    /// section amount must update the totals too.
                    /// </summary>
                    public class DeductUndChapVIAJson
                    {
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-G
                        /// </summary>
                        public long Section80G { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-GGA
                        /// </summary>
                        public long Section80GGA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-GGC
                        /// </summary>
                        public long Section80GGC { get; set; }
                        /// <summary>
                        /// Total Part B of Chapter VIA Deduction
                        /// </summary>
                        public long TotPartBchapterVIA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-IA
                        /// </summary>
                        public long Section80IA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-IAB
                        /// </summary>
                        public long Section80IAB { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-IAC
                        /// </summary>
                        public long Section80IAC { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-IB
                        /// </summary>
                        public long Section80IB { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-IBA
                        /// </summary>
                        public long Section80IBA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-IC
                        /// </summary>
                        public long Section80IC { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-JJA
                        /// </summary>
                        public long Section80JJA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-JJAA
                        /// </summary>
                        public long Section80JJAA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-LA Sec 10(4D)
                        /// </summary>
                        public long Section80LA { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-LA (1A)
                        /// </summary>
                        public long Section80LA_1A { get; set; }
                        /// <summary>
                        /// Deduction under Chapter VIA deduction under Sec 80-P
                        /// </summary>
                        public long Section80P { get; set; }
                        /// <summary>
                        /// Total Part C of Chapter VIA Deduction
                        /// </summary>
                        public long TotPartCchapterVIA { get; set; }
                        /// <summary>
                        /// Total deduction under Chapter VIA
                        /// </summary>
                        public long TotalChapVIADeductions { get; set; }
                    }                 

                }

                /// <summary>
                /// Every field here is always written, zeros included. AdjustmentSec115JC has no
                /// ignore attribute, so a null list is written as null.
                /// </summary>
                public class ScheduleAMTJson
                {
                    /// <summary>
                    /// (13)Total Income Considered
                    /// </summary>
                    public long TotalIncItem13 { get; set; }
                    /// <summary>
                    /// Adjustment under section 115JC
                    /// </summary>
                    public List<AdjustmentSec115JCJson> AdjustmentSec115JC { get; set; }
                    /// <summary>
                    /// Adjusted under section 115JC
                    /// </summary>
                    public long AdjustedUnderSec115JC { get; set; }
                    /// <summary>
                    /// Adjustment under section 115JC IFSC
                    /// </summary>
                    public long AdjustedUnderSec115JCIFSC { get; set; }
                    /// <summary>
                    /// Adjustment under section 115JC Other
                    /// </summary>
                    public long AdjustedUnderSec115JCOther { get; set; }
                    /// <summary>
                    /// Tax payable under section 115JC
                    /// </summary>
                    public long TaxPayableUnderSec115JC { get; set; }

                    /// <summary>
                    /// Total is a stored value and is not computed from the three deduction fields
                    /// in this class. For example, 100, 200 and 300 leave Total at whatever the
                    /// caller set.
                    /// </summary>
                    public class AdjustmentSec115JCJson
                    {
                        /// <summary>
                        /// Deduction claimed under Section 6A
                        /// </summary>
                        public long DeductClaimSec6A { get; set; }
                        /// <summary>
                        /// Deduction claimed under Section 10AA
                        /// </summary>
                        public long DeductClaimSec10AA { get; set; }
                        /// <summary>
                        /// Deduction claimed under Section 35AD
                        /// </summary>
                        public long DeductClaimSec35AD { get; set; }
                        /// <summary>
                        /// Total
                        /// </summary>
                        public long Total { get; set; }
                    }
                }
                public partial class ScheduleAMTCJson
                {
                    /// <summary>
                    ///21-Tax payable as per section 115JC
                    /// </summary>
                    public long TaxSection115JC { get; set; }
                    /// <summary>
                    /// 22-(A mount of tax pay able as per other provisions of Income-tax Act, 1961
                    /// </summary>
                    public long TaxOthProvisions { get; set; }
                    /// <summary>
                    /// 23-Amount of tax credit available for set off in the year[{(22)&lt;0}?{-(22)}:Zero
                    /// </summary>
                    public long AmtTaxCreditAvailable { get; set; }
                    /// <summary>
                    /// 25- list -  Amt Tax Credit entitled, Set off and Balance c/f
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ScheduleAMTCDtlsJson> ScheduleAMTCDtls { get; set; }
                    /// <summary>
                    /// 25(i)-Current Assessment Year
                    /// </summary>
                    public string CurrAssYr { get; set; }
                    /// <summary>
                    /// This is found by name by Newtonsoft.Json. A null or "" CurrAssYr is left
                    /// out, while the current-year amounts beside it are always written, even at 0.
                    /// </summary>
                    public bool ShouldSerializeCurrAssYr()
                    {
                        // A year string of only spaces is not empty and is still written.
                        if (string.IsNullOrEmpty(CurrAssYr))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// 25(ii)-Current Year - Amount of Credit Carried forwarded
                    /// </summary>
                    public long CurrYrAmtCreditFwd { get; set; }
                    /// <summary>
                    /// 25(iii)-Current Year- Credit Balance (from 24)
                    /// </summary>
                    public long CurrYrCreditBalBF { get; set; }
                    /// <summary>
                    /// 25(iv)-Current Year - Balance Credit Carried Forwarded (ii)-[(iii)v+(23)
                    /// </summary>
                    public long CurrYrCreditCarryFwd { get; set; }
                    /// <summary>
                    /// (26)-Total Amount of AMT Credit entitled(total v from 25)
                    /// </summary>
                    public long TotAMTGross { get; set; }
                    /// <summary>
                    /// 27-Total Amt Set off in this year
                    /// </summary>
                    public long TotSetOffEys { get; set; }
                    /// <summary>
                    /// 28-Total Balance Brought Forwards
                    /// </summary>
                    public long TotBalBF { get; set; }
                    /// <summary>
                    /// 29-Total Amount of AMT Credit Utilised in current Year
                    /// </summary>
                    public long TotAmtCreditUtilisedCY { get; set; }
                    /// <summary>
                    /// 30-Total Balance Amt of AMT Credit carried forwarded
                    /// </summary>
                    public long TotBalAMTCreditCF { get; set; }
                    /// <summary>
                    /// 31-Tax Payable as per section 115JD(26-29)
                    /// </summary>
                    public long TaxSection115JD { get; set; }
                    /// <summary>
                    /// 32-Amount of AMT Liability Available
                    /// </summary>
                    public long AmtLiabilityAvailable { get; set; }

                    public partial class ScheduleAMTCDtlsJson
                    {
                        /// <summary>
                        /// Entries in ScheduleAMTCDtls have no ShouldSerialize methods. A null
                        /// AssYr is written as null, and both amounts are written even when 0.
                        /// </summary>
                        public string AssYr { get; set; }// 25(i)
                        public long AmtCreditFwd { get; set; }//25(ii)
                        public long AmtCreditSetOfEy { get; set; }//25(iii)
                    }
                }
            }
        }
    }
}
