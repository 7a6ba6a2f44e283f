/*
 * Declares Newtonsoft.Json data classes for the deduction schedules of a return document: the
 * deduction schedules, the donation schedules, the loan-interest schedules, the regional and
 * sector deduction schedules with their location blocks, and the user-entered Chapter VIA amounts.
 * Each class only holds values; no member computes or checks a total, so every Total and Eligible
 * figure carries whatever the caller assigned. Their output is shaped in two ways. A
 * NullValueHandling.Ignore attribute drops its property when it is null, and a ShouldSerialize
 * method named after a property drops that property when the method returns false. Amounts are
 * whole numbers held as long.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
  public partial class ITR3_26MainJson
  {
    public partial class ITRJSon
    {
        #region Schedule80DJson

        public partial class Schedule80DJson
        {
            public partial class Sec80DSelfFamSrCtznHealthJson
            {
                public long PrevHlthChckUpParentsSrCtzn { get; set; }

                public long MedicalExpParentsSrCtzn { get; set; }

                /// <summary>
                /// Nothing here derives EligibleAmountOfDedn from the two parent amounts above it
                /// or from any insurance list. It is written exactly as assigned.
                /// </summary>
                public long EligibleAmountOfDedn { get; set; }

                /// <summary>
                /// The four nested detail classes below all have the same shape: a list of policy
                /// rows and a TotalPayments figure. They stay separate types, so each can be placed
                /// under its own JSON key. TotalPayments is not summed from the list. For example,
                /// two rows of 15000 and 10000 still leave TotalPayments at 0 unless the caller
                /// sets it to 25000.
                /// </summary>
                public class Sec80DSelfFamHIDtlsJson
                {
                    /// <summary>
                    /// This list has no NullValueHandling attribute, so a null list is handled by
                    /// the serializer's own settings and is not dropped by this class.
                    /// </summary>
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }

                    public long TotalPayments { get; set; }
                }

                public class Sec80DSelfFamSrCtznHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }

                    public long TotalPayments { get; set; }
                }

                public class Sec80DParentsHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }

                    public long TotalPayments { get; set; }
                }

                public class Sec80DParentsSrCtznHIDtlsJson
                {
                    public List<Sch80DInsDtlsJson> Sch80DInsDtls { get; set; }

                    public long TotalPayments { get; set; }
                }

                /// <summary>
                /// Every one of the four detail classes above uses this row type for its list.
                /// Changing a property here therefore changes the JSON of all four at once.
                /// </summary>
                public class Sch80DInsDtlsJson
                {
                    public string InsurerName { get; set; }

                    public string PolicyNo { get; set; }

                    public long HealthInsAmt { get; set; }
                }
            }
        }
        #endregion

        #region Schedule80RAJson

        public class Schedule80RAJson
        {
            /// <summary>
            /// A null list omits the DonationDtlsRsrchAssctn key entirely. An empty list is not
            /// null, so it is still written as an empty array.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DonationDtlsRsrchAssctnJson> DonationDtlsRsrchAssctn { get; set; }

            /// <summary>
            /// The four totals are independent properties. They are not recomputed from
            /// DonationDtlsRsrchAssctn, so the caller must keep them consistent with the rows.
            /// </summary>
            public long TotalDonationAmtCash80RA { get; set; }

            public long TotalDonationAmtOtherMode80RA { get; set; }

            public long TotalDonationsUs80RA { get; set; }

            public long TotalEligibleDonationAmt80RA { get; set; }

            public class DonationDtlsRsrchAssctnJson
            {
                public string NameOfDonee { get; set; }

                /// <summary>
                /// The address uses the AddressDetail80GJson type and carries no ignore attribute,
                /// so a null address is governed by the serializer's settings.
                /// </summary>
                public AddressDetail80GJson AddressDetail { get; set; }

                public string DoneePAN { get; set; }

                public long DonationAmtCash { get; set; }

                public long DonationAmtOtherMode { get; set; }

                /// <summary>
                /// DonationAmt is not derived from DonationAmtCash plus DonationAmtOtherMode. Cash
                /// 500 and other-mode 1500 give 2000 only if the caller assigns 2000.
                /// </summary>
                public long DonationAmt { get; set; }

                public long EligibleDonationAmt { get; set; }
            }
        }
        #endregion

        #region Schedule80GGAJson

        public class Schedule80GGAJson
        {
            /// <summary>
            /// As in the other donation schedules, a null row list removes the key and an empty
            /// list is written as an empty array.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }

            public long TotalDonationAmtCash80GGA { get; set; }

            public long TotalDonationAmtOtherMode80GGA { get; set; }

            public long TotalDonationsUs80GGA { get; set; }

            public long TotalEligibleDonationAmt80GGA { get; set; }

            public class DonationDtlsSciRsrchRuralDevJson
            {
                /// <summary>
                /// This is the only field that sets these rows apart from the
                /// DonationDtlsRsrchAssctnJson rows. The other fields match them name for name.
                /// </summary>
                public string RelevantClauseUndrDedClaimed { get; set; }

                public string NameOfDonee { get; set; }

                public AddressDetail80GJson AddressDetail { get; set; }

                public string DoneePAN { get; set; }

                public long DonationAmtCash { get; set; }

                public long DonationAmtOtherMode { get; set; }

                public long DonationAmt { get; set; }

                public long EligibleDonationAmt { get; set; }
            }
        }
        #endregion

        #region Schedule80GGCJson

        public class Schedule80GGCJson
        {
            /// <summary>
            /// A null list removes the Schedule80GGCDetails key from the output.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Schedule80GGCDetailsJson> Schedule80GGCDetails { get; set; }

            public long TotalDonationAmtCash80GGC { get; set; }

            public long TotalDonationAmtOtherMode80GGC { get; set; }

            public long TotalDonationsUs80GGC { get; set; }

            public long TotalEligibleDonationAmt80GGC { get; set; }

            public class Schedule80GGCDetailsJson
            {
                /// <summary>
                /// The attribute only drops a null DonationDate. An empty string is not null, so it
                /// is still written as an empty value. This differs from the ShouldSerialize rule
                /// used for the next optional strings.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string DonationDate { get; set; }

                public long DonationAmtCash { get; set; }

                public long DonationAmtOtherMode { get; set; }

                public string TransactionRefNum { get; set; }

                /// <summary>
                /// Json.NET calls a public bool method named ShouldSerialize plus the property name
                /// before it writes that property. If the method returns false, the key is left
                /// out. A null or empty TransactionRefNum therefore never appears, while any
                /// non-empty value is written verbatim.
                /// </summary>
                public bool ShouldSerializeTransactionRefNum()
                {
                    if (!string.IsNullOrEmpty(TransactionRefNum))
                        return true;
                    else
                        return false;
                }

                public string IFSCCode { get; set; }

                /// <summary>
                /// The same rule applies to IFSCCode. The method name must match the property name
                /// exactly. If the property is renamed and the method is not, the method stops
                /// being called and empty values are written again.
                /// </summary>
                public bool ShouldSerializeIFSCCode()
                {
                    if (!string.IsNullOrEmpty(IFSCCode))
                        return true;
                    else
                        return false;
                }

                /// <summary>
                /// DonationAmt and EligibleDonationAmt are plain values. Nothing limits
                /// EligibleDonationAmt to DonationAmt or adds the cash and other-mode parts
                /// together.
                /// </summary>
                public long DonationAmt { get; set; }

                public long EligibleDonationAmt { get; set; }

                public string PoliticalPartyName { get; set; }

                public string PoliticalPartyPAN { get; set; }
            }
        }
        #endregion

        #region Schedule80CJson

        public class Schedule80CJson
        {
            /// <summary>
            /// A null row list is omitted. TotalAmt below is still written, and it is not computed
            /// from the rows.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Schedule80CDtlsJson> Schedule80CDtls { get; set; }

            public long TotalAmt { get; set; }

            public class Schedule80CDtlsJson
            {
                public long Amount { get; set; }

                public string IdentificationNo { get; set; }
            }
        }

        #endregion

        #region Schedule80DDJson

        public class Schedule80DDJson
        {
            /// <summary>
            /// The attribute covers NatureOfDisability only. TypeOfDisability and the other plain
            /// properties that follow fall back to the serializer's null handling.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string NatureOfDisability { get; set; }

            public string TypeOfDisability { get; set; }

            public long DeductionAmount { get; set; }

            public string DependentType { get; set; }

            /// <summary>
            /// This method and the six like it below all use the same test. Both null and the empty
            /// string return false, so an optional field that was left blank is dropped from the
            /// output rather than written as an empty value.
            /// </summary>
            public bool ShouldSerializeDependentType()
            {
                if (string.IsNullOrEmpty(DependentType))
                    return false;
                else
                    return true;
            }

            public string DependentPan { get; set; }

            public bool ShouldSerializeDependentPan()
            {
                if (string.IsNullOrEmpty(DependentPan))
                    return false;
                else
                    return true;
            }

            public string DependentAadhaar { get; set; }

            public bool ShouldSerializeDependentAadhaar()
            {
                if (string.IsNullOrEmpty(DependentAadhaar))
                    return false;
                else
                    return true;
            }

            /// <summary>
            /// The date is stored as a string with no parsing or format check. Any non-empty text
            /// is emitted exactly as given.
            /// </summary>
            public string Form10IAFilingDate { get; set; }

            public bool ShouldSerializeForm10IAFilingDate()
            {
                if (string.IsNullOrEmpty(Form10IAFilingDate))
                    return false;
                else
                    return true;
            }

            public string Form10IAAckNum { get; set; }

            public bool ShouldSerializeForm10IAAckNum()
            {
                if (string.IsNullOrEmpty(Form10IAAckNum))
                    return false;
                else
                    return true;
            }

            public string UDIDNum { get; set; }

            public bool ShouldSerializeUDIDNum()
            {
                if (string.IsNullOrEmpty(UDIDNum))
                    return false;
                else
                    return true;
            }

            public string FormAckNum11A { get; set; }

            public bool ShouldSerializeFormAckNum11A()
            {
                if (string.IsNullOrEmpty(FormAckNum11A))
                    return false;
                else
                    return true;
            }
        }
        #endregion

        #region Schedule80UJson

        public class Schedule80UJson
        {
            /// <summary>
            /// This class carries the same disability and form fields as Schedule80DDJson but has
            /// no dependent fields. The attribute again shields only NatureOfDisability from being
            /// written as null.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string NatureOfDisability { get; set; }

            public string TypeOfDisability { get; set; }

            public long DeductionAmount { get; set; }

            public string Form10IAFilingDate { get; set; }

            /// <summary>
            /// As in Schedule80DDJson, each of these four methods drops its string when it is null
            /// or empty.
            /// </summary>
            public bool ShouldSerializeForm10IAFilingDate()
            {
                if (string.IsNullOrEmpty(Form10IAFilingDate))
                    return false;
                else
                    return true;
            }

            public string Form10IAAckNum { get; set; }

            public bool ShouldSerializeForm10IAAckNum()
            {
                if (string.IsNullOrEmpty(Form10IAAckNum))
                    return false;
                else
                    return true;
            }

            public string UDIDNum { get; set; }

            public bool ShouldSerializeUDIDNum()
            {
                if (string.IsNullOrEmpty(UDIDNum))
                    return false;
                else
                    return true;
            }

            public string FormAckNum11A { get; set; }

            public bool ShouldSerializeFormAckNum11A()
            {
                if (string.IsNullOrEmpty(FormAckNum11A))
                    return false;
                else
                    return true;
            }
        }
        #endregion

        #region Schedule80EJson

        public class Schedule80EJson
        {
            /// <summary>
            /// A null Schedule80EDtls list omits the key. TotalInterest80E is kept separately and
            /// is not summed from the rows.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Schedule80EDtlsJson> Schedule80EDtls { get; set; }

            public long TotalInterest80E { get; set; }

            public class Schedule80EDtlsJson
            {
                public string LoanTknFrom { get; set; }

                public string BankOrInstnName { get; set; }

                public string LoanAccNoOfBankOrInstnRefNo { get; set; }

                public string DateofLoan { get; set; }

                /// <summary>
                /// The loan date is written only when it is non-empty. The numeric loan fields
                /// below are emitted regardless.
                /// </summary>
                public bool ShouldSerializeDateofLoan()
                {
                    if (string.IsNullOrEmpty(DateofLoan))
                        return false;
                    else
                        return true;
                }

                public long TotalLoanAmt { get; set; }

                public long LoanOutstndngAmt { get; set; }

                /// <summary>
                /// Each loan schedule gives its interest property a different name, so the four
                /// otherwise similar row classes produce different JSON keys. This is why they
                /// cannot share one type.
                /// </summary>
                public long Interest80E { get; set; }
            }
        }
        #endregion

        #region Schedule80EEJson

        public class Schedule80EEJson
        {
            /// <summary>
            /// This follows the same null-list rule as Schedule80EJson. Only the interest key
            /// differs.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Schedule80EEDtlsJson> Schedule80EEDtls { get; set; }

            public long TotalInterest80EE { get; set; }

            public class Schedule80EEDtlsJson
            {
                public string LoanTknFrom { get; set; }

                public string BankOrInstnName { get; set; }

                public string LoanAccNoOfBankOrInstnRefNo { get; set; }

                public string DateofLoan { get; set; }

                /// <summary>
                /// As in the other loan rows, a blank date is dropped.
                /// </summary>
                public bool ShouldSerializeDateofLoan()
                {
                    if (string.IsNullOrEmpty(DateofLoan))
                        return false;
                    else
                        return true;
                }

                public long TotalLoanAmt { get; set; }

                public long LoanOutstndngAmt { get; set; }

                public long Interest80EE { get; set; }
            }
        }
        #endregion

        #region Schedule80EEAJson

        public class Schedule80EEAJson
        {
            /// <summary>
            /// PropStmpDtyVal belongs to the schedule, not to a row, so there is one value no
            /// matter how many loans are listed.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Schedule80EEADtlsJson> Schedule80EEADtls { get; set; }

            public long PropStmpDtyVal { get; set; }

            public long TotalInterest80EEA { get; set; }

            public class Schedule80EEADtlsJson
            {
                public string LoanTknFrom { get; set; }

                public string BankOrInstnName { get; set; }

                public string LoanAccNoOfBankOrInstnRefNo { get; set; }

                public string DateofLoan { get; set; }

                /// <summary>
                /// As in the other loan rows, a blank date is dropped.
                /// </summary>
                public bool ShouldSerializeDateofLoan()
                {
                    if (string.IsNullOrEmpty(DateofLoan))
                        return false;
                    else
                        return true;
                }

                public long TotalLoanAmt { get; set; }

                public long LoanOutstndngAmt { get; set; }

                public long Interest80EEA { get; set; }
            }
        }
        #endregion

        #region Schedule80EEBJson

        public class Schedule80EEBJson
        {
            /// <summary>
            /// A null list omits the Schedule80EEBDtls key.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Schedule80EEBDtlsJson> Schedule80EEBDtls { get; set; }

            public long TotalInterest80EEB { get; set; }

            public class Schedule80EEBDtlsJson
            {
                public string LoanTknFrom { get; set; }

                public string BankOrInstnName { get; set; }

                public string LoanAccNoOfBankOrInstnRefNo { get; set; }

                public string DateofLoan { get; set; }

                /// <summary>
                /// As in the other loan rows, a blank date is dropped.
                /// </summary>
                public bool ShouldSerializeDateofLoan()
                {
                    if (string.IsNullOrEmpty(DateofLoan))
                        return false;
                    else
                        return true;
                }

                public long TotalLoanAmt { get; set; }

                public long LoanOutstndngAmt { get; set; }

                /// <summary>
                /// VehicleRegNo has neither a ShouldSerialize method nor an ignore attribute. A
                /// null or empty value is therefore written according to the serializer's settings,
                /// unlike DateofLoan.
                /// </summary>
                public string VehicleRegNo { get; set; }

                public long Interest80EEB { get; set; }
            }
        }
        #endregion

        #region Schedule80_IAJSon

        public class Schedule80_IAJSon
        {
            public string Sch80SectionCode { get; set; }

            /// <summary>
            /// The single deduction block has no ignore attribute, so a null block falls back to
            /// the serializer's settings. Only its inner amount list is dropped when null.
            /// </summary>
            public DeductUs80_IA_4_ivJson DeductUs80_IA_4_iv { get; set; }

            public long TotSchedule80_IA { get; set; }

            public class DeductUs80_IA_4_ivJson
            {
                public string Sch80LocOrDescCode { get; set; }

                /// <summary>
                /// The Sch80DeductAmtDtlsJson rows come from the enclosing class, and every
                /// location block in these three schedules reuses them.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
            }
        }

        #endregion

        #region Schedule80_IBJSon

        public class Schedule80_IBJSon
        {
            public string Sch80SectionCode { get; set; }

            /// <summary>
            /// Of the four blocks in this schedule, only DeductFruitVegUs80_IB_11A_Und carries
            /// NullValueHandling.Ignore. The other three remain subject to the serializer's null
            /// handling when they are not set.
            /// </summary>
            public DeductMinOilUs80_IB_9_UndJson DeductMinOilUs80_IB_9_Und { get; set; }

            public DeductHousUs80_IB_10_UndJson DeductHousUs80_IB_10_Und { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public DeductFruitVegUs80_IB_11A_UndJson DeductFruitVegUs80_IB_11A_Und { get; set; }

            public DeductFoodGrainUs80_IB_11A_UndJson DeductFoodGrainUs80_IB_11A_Und { get; set; }

            /// <summary>
            /// TotSchedule80_IB is not summed from the amount lists inside the four blocks.
            /// </summary>
            public long TotSchedule80_IB { get; set; }

            /// <summary>
            /// The four block classes share one shape: a location or description code plus an
            /// amount list that is dropped when null. They differ only in the JSON key they sit
            /// under.
            /// </summary>
            public class DeductMinOilUs80_IB_9_UndJson
            {
                public string Sch80LocOrDescCode { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
            }

            public class DeductHousUs80_IB_10_UndJson
            {
                public string Sch80LocOrDescCode { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
            }

            public class DeductFruitVegUs80_IB_11A_UndJson
            {
                public string Sch80LocOrDescCode { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
            }

            public class DeductFoodGrainUs80_IB_11A_UndJson
            {
                public string Sch80LocOrDescCode { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
            }
        }

        #endregion

        #region Schedule80_ICJSon

        public class Schedule80_ICJSon
        {
            public string Sch80SectionCode { get; set; }

            /// <summary>
            /// The Sikkim, Himachal and Uttaranchal blocks are dropped when null. DeductInNorthEast
            /// has no attribute and follows the serializer's settings.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public DeductInSikkim_UndJson DeductInSikkim_Und { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public DeductInHimachalP_UndJson DeductInHimachalP_Und { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public DeductInUttaranchal_UndJson DeductInUttaranchal_Und { get; set; }

            public DeductInNorthEastJson DeductInNorthEast { get; set; }

            public long TotSchedule80_IC { get; set; }

            public class DeductInSikkim_UndJson
            {
                public string Sch80LocOrDescCode { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
            }

            public class DeductInHimachalP_UndJson
            {
                public string Sch80LocOrDescCode { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
            }

            public class DeductInUttaranchal_UndJson
            {
                public string Sch80LocOrDescCode { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Sch80DeductAmtDtlsJson> Sch80DeductAmtDtls { get; set; }
            }

            public class DeductInNorthEastJson
            {
                /// <summary>
                /// The seven state blocks have identical shapes and none of them carries an ignore
                /// attribute. Only the amount list inside each one is omitted when null.
                /// </summary>
                public Assam_UndJson Assam_Und { get; set; }

                public ArunachalPradesh_UndJson ArunachalPradesh_Und { get; set; }

                public Manipur_UndJson Manipur_Und { get; set; }

                public Mizoram_UndJson Mizoram_Und { get; set; }

                public Meghalaya_UndJson Meghalaya_Und { get; set; }

                public Nagaland_UndJson Nagaland_Und { get; set; }

                public Tripura_UndJson Tripura_Und { get; set; }

                /// <summary>
                /// TotDeductInNorthEast is a stored value, not the sum of the state lists.
                /// TotSchedule80_IC above is likewise independent of it.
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

        #region ScheduleVIAJSon

        public partial class ScheduleVIAJSon
        {
            /// <summary>
            /// Both blocks are plain references with no ignore attribute. The caller decides which
            /// ones to populate.
            /// </summary>
            public UsrDeductUndChapVIAJson UsrDeductUndChapVIA { get; set; }

            public DeductUndChapVIAJson DeductUndChapVIA { get; set; }

            public partial class UsrDeductUndChapVIAJson
            {
                /// <summary>
                /// The Section amounts in this class are independent fields. Nothing ties them to
                /// the totals of the matching schedules above, so agreement between them depends on
                /// the code that fills both.
                /// </summary>
                public long Section80C { get; set; }

                public long Section80CCC { get; set; }

                /// <summary>
                /// The PensionContribution80CCC and PRANDtls lists are dropped when null and
                /// written as arrays when they are empty.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PensionContributionFundJson> PensionContribution80CCC { get; set; }

                public long Section80CCDEmployeeOrSE { get; set; }

                public long Section80CCD1B { get; set; }

                public long Section80CCDEmployer { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PRANDtlsJson> PRANDtls { get; set; }

                public long Section80D { get; set; }

                /// <summary>
                /// The user type is excluded in two ways. The attribute removes a null value, and
                /// the method below removes an empty string.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Section80DDUsrType { get; set; }

                /// <summary>
                /// The method compares against "" only, so a null value returns true here. The null
                /// is still left out because of the ignore attribute above. Tracing: null is
                /// dropped by the attribute, "" is dropped by this method, and any other text is
                /// written.
                /// </summary>
                public bool ShouldSerializeSection80DDUsrType()
                {
                    if (Section80DDUsrType != "")
                        return true;

                    else
                        return false;
                }

                public long Section80DD { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Section80DDBUsrType { get; set; }

                /// <summary>
                /// This has the same split as Section80DDUsrType. A null reaches true here and is
                /// then dropped by the attribute on the property.
                /// </summary>
                public bool ShouldSerializeSection80DDBUsrType()
                {
                    if (Section80DDBUsrType != "")
                        return true;

                    else
                        return false;
                }

                public string NameOfSpecDisease80DDB { get; set; }

                /// <summary>
                /// Unlike the two user-type checks above, this one uses string.IsNullOrEmpty. It
                /// drops the disease name by itself, without any attribute.
                /// </summary>
                public bool ShouldSerializeNameOfSpecDisease80DDB()
                {
                    if (string.IsNullOrEmpty(NameOfSpecDisease80DDB))
                        return false;

                    else
                        return true;
                }

                public long Section80DDB { get; set; }

                public long Section80E { get; set; }

                public long Section80EE { get; set; }

                public long Section80EEA { get; set; }

                public long Section80EEB { get; set; }

                public long Section80G { get; set; }

                public long Section80GG { get; set; }

                /// <summary>
                /// Form10BAAckNum has both the ignore attribute and a ShouldSerialize method. The
                /// method alone already drops null as well as empty values.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string Form10BAAckNum { get; set; }

                public bool ShouldSerializeForm10BAAckNum()
                {
                    if (string.IsNullOrEmpty(Form10BAAckNum))
                        return false;
                    else
                        return true;
                }
            }
        }
        #endregion
    }
  }
}
