/*
 * Defines the object tree that Json.NET writes out for an ITR1 form, or reads back from it.
 * ITR1_23MainJson holds ITR, ITR holds ITR1, and ITR1 holds one object per section: personal
 * details, filing status, income and deductions, tax computation, taxes paid, refund, schedules
 * and verification. The types only carry data: every amount, total and flag is filled in by
 * whoever builds the tree, and nothing here computes or checks them. Two Json.NET hooks decide
 * which keys appear. NullValueHandling.Ignore drops a property whose value is null, and the
 * serializer calls each public bool ShouldSerializeX method to decide whether property X is
 * written at all. Several of these methods read sibling properties, so an object's values should
 * all be set before it is serialized.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    /// <summary>
    /// Root of the tree. ITR has no NullValueHandling attribute, so a null ITR is handled by
    /// whatever null setting the serializer itself uses.
    /// </summary>
    public class ITR1_23MainJson
    {
        public ITRJson ITR { get; set; }

        /// <summary>
        /// Holds the ITR1 object and also declares every section type, including AddressdetailJson
        /// and EmployerordeductororcollectdetlJson, which several schedules share. Code outside
        /// refers to them as ITRJson.TypeName.
        /// </summary>
        public class ITRJson
        {
            public ITR1Json ITR1 { get; set; }

            /// <summary>
            /// Json.NET writes properties in the order they are declared unless told otherwise, so
            /// moving a property here also moves its key in the output.
            /// </summary>
            public class ITR1Json
            {
                public CreationinfoJson CreationInfo { get; set; }
                public Form_ITR1Json Form_ITR1 { get; set; }
                public PersonalinfoJson PersonalInfo { get; set; }
                public FilingstatusJson FilingStatus { get; set; }
                public ITR1_IncomedeductionsJson ITR1_IncomeDeductions { get; set; }
                public ITR1_TaxcomputationJSon ITR1_TaxComputation { get; set; }
                public TaxpaidJSon TaxPaid { get; set; }
                public RefundJSon Refund { get; set; }

                /// <summary>
                /// Leave Schedule80G null to drop the key entirely. An empty instance is not the
                /// same thing: it would still write its four totals as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80gJSon Schedule80G { get; set; }

                /// <summary>
                /// Schedule80GGA and Schedule80D carry no attribute, so a null value is handled by
                /// the serializer's own null setting rather than being dropped here.
                /// </summary>
                public Schedule80ggaJSon Schedule80GGA { get; set; }
                public Schedule80dJSon Schedule80D { get; set; }

                /// <summary>
                /// This property and the next four optional schedules are dropped only when they
                /// are null. A non-null schedule with an empty list is still written, with a total
                /// of 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonsalariesJSon TDSonSalaries { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TdsonoththansalsJSon TDSonOthThanSals { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Scheduletds3dtlsJSon ScheduleTDS3Dtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduletcsJSon ScheduleTCS { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxpaymentsJSon TaxPayments { get; set; }
                
                /// <summary>
                /// Verification has no attribute, so unlike the optional schedules it is not
                /// dropped when it is null.
                /// </summary>
                public VerificationJSon Verification { get; set; }

                /// <summary>
                /// This is the last key of ITR1 and is dropped when it is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxreturnpreparerJSon TaxReturnPreparer { get; set; }
            }

            /// <summary>
            /// Holds plain strings. Digest and JSONCreationDate are written exactly as given, and
            /// nothing in this file computes or formats them.
            /// </summary>
            public class CreationinfoJson
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// Every new instance starts with "Delhi". When JSON that lacks this key is read,
                /// the default stays in place.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }

            public class Form_ITR1Json
            {
                /// <summary>
                /// FormName, Description and AssessmentYear have no defaults and no hooks, so they
                /// are null until the caller sets them.
                /// </summary>
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                /// <summary>
                /// SchemaVer and FormVer both start as "Ver1.0" on each new instance, and are
                /// written with that value unless the caller overwrites them.
                /// </summary>
                public string SchemaVer { get; set; } = "Ver1.0";
                public string FormVer { get; set; } = "Ver1.0";
            }

            /// <summary>
            /// The PAN, DOB and EmployerCategory strings have no hooks. DOB is text, so no date
            /// parsing or format check happens on it.
            /// </summary>
            public class PersonalinfoJson
            {
                public AssesseenameJson AssesseeName { get; set; }
                public string PAN { get; set; }
                public AddressJon Address { get; set; }
                public string DOB { get; set; }
                public string EmployerCategory { get; set; }
                public string AadhaarCardNo { get; set; }
                /// <summary>
                /// Json.NET finds this method by its name, ShouldSerialize followed by the exact
                /// property name. It omits AadhaarCardNo when the value is null or "". A value made
                /// only of spaces counts as present and is written.
                /// </summary>
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                /// <summary>
                /// Works the same way as the check on AadhaarCardNo. Nothing here makes the two
                /// exclusive, so both keys are written when both hold text.
                /// </summary>
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }
                
                /// <summary>
                /// FirstName and MiddleName are dropped when they are null or empty.
                /// SurNameOrOrgName has no hook, so it is always offered to the serializer.
                /// </summary>
                public class AssesseenameJson
                {
                    public string FirstName { get; set; }
                    public bool ShouldSerializeFirstName()
                    {
                        if (string.IsNullOrEmpty(FirstName))
                            return false;
                        else
                            return true;
                    }
                    public string MiddleName { get; set; }
                    public bool ShouldSerializeMiddleName()
                    {
                        if (string.IsNullOrEmpty(MiddleName))
                            return false;
                        else
                            return true;
                    }
                    public string SurNameOrOrgName { get; set; }
                }

                /// <summary>
                /// ResidenceNo, ResidenceName, RoadOrStreet and LocalityOrArea are written only
                /// when Shared.IsValidText returns true for their value. Their presence in the
                /// output rests entirely on that call.
                /// </summary>
                public class AddressJon
                {
                    public string ResidenceNo { get; set; }
                    public bool ShouldSerializeResidenceNo()
                    {
                        if (Shared.IsValidText(ResidenceNo))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// ResidenceName has both the attribute and a ShouldSerialize method, and must
                    /// pass both to be written: a null value is dropped, and so is any value that
                    /// Shared.IsValidText rejects.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ResidenceName { get; set; }
                    public bool ShouldSerializeResidenceName()
                    {
                        if (Shared.IsValidText(ResidenceName))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Like ResidenceName, RoadOrStreet goes through both the null check and
                    /// Shared.IsValidText.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string RoadOrStreet { get; set; }
                    public bool ShouldSerializeRoadOrStreet()
                    {
                        if (Shared.IsValidText(RoadOrStreet))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// LocalityOrArea has no attribute, so the Shared.IsValidText result alone
                    /// decides whether it is written.
                    /// </summary>
                    public string LocalityOrArea { get; set; }
                    public bool ShouldSerializeLocalityOrArea()
                    {
                        if (Shared.IsValidText(LocalityOrArea))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// CityOrTownOrDistrict, StateCode and CountryCode have no hooks and are
                    /// written as given.
                    /// </summary>
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// PinCode is an int, so it is always written as a JSON number: 0 when unset,
                    /// and with no leading zeros.
                    /// </summary>
                    public int PinCode { get; set; }
                    /// <summary>
                    /// ZipCode is dropped when it is null. PinCode has no such check, so an address
                    /// that sets ZipCode still carries PinCode, as 0 if unset.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// CountryCodeMobile and MobileNo are numbers. They are written even when
                    /// unset, as 0, and leading zeros cannot be kept.
                    /// </summary>
                    public int CountryCodeMobile { get; set; }
                    public long MobileNo { get; set; }
                    public string EmailAddress { get; set; }
                }
            }
            
            /// <summary>
            /// SeventhProvisio139 works as a switch. When it is exactly "N", it and five of the
            /// properties after it are left out. ReturnFileSec is an int, so it is always written.
            /// </summary>
            public class FilingstatusJson
            {
                public int ReturnFileSec { get; set; }
                public string NewTaxRegime { get; set; }
                /// <summary>
                /// NewTaxRegime is omitted when it is null or empty. Its value does not affect any
                /// other property.
                /// </summary>
                public bool ShouldSerializeNewTaxRegime()
                {
                    if (string.IsNullOrEmpty(NewTaxRegime))
                        return false;
                    else
                        return true;
                }
                public string SeventhProvisio139 { get; set; }
                /// <summary>
                /// Only the exact string "N" hides this property. Any other value is written,
                /// including null, "", or a lowercase "n".
                /// </summary>
                public bool ShouldSerializeSeventhProvisio139()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// This method checks SeventhProvisio139, not the flag itself. So the flag is
                /// written, even when it is null, whenever the switch is anything other than "N".
                /// </summary>
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                public bool ShouldSerializeIncrExpAggAmt2LkTrvFrgnCntryFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139ii { get; set; }
                /// <summary>
                /// Two conditions must both hold: the switch is not "N", and the flag is exactly
                /// "Y". For example, SeventhProvisio139 "Y" with a flag of "N" omits the amount,
                /// while flag "Y" writes it, even as 0.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139ii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else if (IncrExpAggAmt2LkTrvFrgnCntryFlg == "Y")
                        return true;
                    else
                        return false;
                }
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                /// <summary>
                /// Like the other flag, this one is gated only by SeventhProvisio139. Its own value
                /// is not checked.
                /// </summary>
                public bool ShouldSerializeIncrExpAggAmt1LkElctrctyPrYrFlg()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                public long AmtSeventhProvisio139iii { get; set; }
                /// <summary>
                /// Mirrors the method for AmtSeventhProvisio139ii, but pairs with
                /// IncrExpAggAmt1LkElctrctyPrYrFlg. For example, switch "Y" with flag "Y" writes
                /// the amount, and switch "N" drops it whatever the flag says.
                /// </summary>
                public bool ShouldSerializeAmtSeventhProvisio139iii()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else if (IncrExpAggAmt1LkElctrctyPrYrFlg == "Y")
                        return true;
                    else
                        return false;
                }
                public string clauseiv7provisio139i { get; set; }
                /// <summary>
                /// The method name has to match the lowercase property name exactly. If the
                /// property is renamed and the method is not, the property is always written.
                /// </summary>
                public bool ShouldSerializeclauseiv7provisio139i()
                {
                    if (SeventhProvisio139 == "N")
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// This list is gated only by null, not by SeventhProvisio139. With the switch set
                /// to "N" and a non-null list, the details are still written while their flag is
                /// hidden. An empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iDtlsJson> clauseiv7provisio139iDtls { get; set; }
                public string ReceiptNo { get; set; }
                /// <summary>
                /// ReceiptNo, NoticeNo, OrigRetFiledDate and NoticeDateUnderSec are each dropped on
                /// their own when null or empty. None of them depends on ReturnFileSec or on the
                /// others.
                /// </summary>
                public bool ShouldSerializeReceiptNo()
                {
                    if (string.IsNullOrEmpty(ReceiptNo))
                        return false;
                    else
                        return true;
                }
                public string NoticeNo { get; set; }
                public bool ShouldSerializeNoticeNo()
                {
                    if (string.IsNullOrEmpty(NoticeNo))
                        return false;
                    else
                        return true;
                }
                public string OrigRetFiledDate { get; set; }
                public bool ShouldSerializeOrigRetFiledDate()
                {
                    if (string.IsNullOrEmpty(OrigRetFiledDate))
                        return false;
                    else
                        return true;
                }
                public string NoticeDateUnderSec { get; set; }
                public bool ShouldSerializeNoticeDateUnderSec()
                {
                    if (string.IsNullOrEmpty(NoticeDateUnderSec))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// One entry of the clause list. The amount is a long, so it is written even when
                /// it is 0.
                /// </summary>
                public class clauseiv7provisio139iDtlsJson
                {
                    public string clauseiv7provisio139iNature { get; set; }
                    public long clauseiv7provisio139iAmount { get; set; }
                }
            }
            
            /// <summary>
            /// Salary, house property, other sources and deduction figures are all plain longs. No
            /// sum is computed here, so totals such as NetSalary, IncomeFromSal, GrossTotIncome and
            /// TotalIncome must be set by the caller to agree with their parts.
            /// </summary>
            public class ITR1_IncomedeductionsJson
            {
                public long GrossSalary { get; set; }
                public long Salary { get; set; }
                public long PerquisitesValue { get; set; }
                public long ProfitsInSalary { get; set; }
                /// <summary>
                /// IncomeNotified89A is a separate number from the list below it, and nothing ties
                /// the two together. The list is dropped when it is null, and an empty list is
                /// written as [].
                /// </summary>
                public long IncomeNotified89A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<IncomeNotified89ATypeJson> IncomeNotified89AType { get; set; }

                public long IncomeNotifiedOther89A { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Allwncexemptus10JSon AllwncExemptUs10 { get; set; }

                public long Increliefus89A { get; set; }
                public long NetSalary { get; set; }
                public long DeductionUs16 { get; set; }
                public long DeductionUs16ia { get; set; }
                public long EntertainmentAlw16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long IncomeFromSal { get; set; }
                public string TypeOfHP { get; set; }
                /// <summary>
                /// TypeOfHP is written when it holds text, or when GrossRentReceived or
                /// InterestPayable is not zero. For example, TypeOfHP null with GrossRentReceived
                /// 120000 writes the key with a null value, while null with both amounts at 0
                /// leaves it out.
                /// </summary>
                public bool ShouldSerializeTypeOfHP()
                {
                    if (!string.IsNullOrEmpty(TypeOfHP))
                        return true;
                    else if (GrossRentReceived != 0 || InterestPayable != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// The other house property amounts have no hooks, so they appear as 0 even when
                /// TypeOfHP is omitted.
                /// </summary>
                public long GrossRentReceived { get; set; }
                public long TaxPaidlocalAuth { get; set; }
                public long AnnualValue { get; set; }
                public long StandardDeduction { get; set; }
                public long InterestPayable { get; set; }
                public long ArrearsUnrealizedRentRcvd { get; set; }
                public long TotalIncomeOfHP { get; set; }
                public long IncomeOthSrc { get; set; }

                /// <summary>
                /// OthersInc, AllwncExemptUs10 and ExemptIncAgriOthUs10 drop out when null, but
                /// their parent totals IncomeOthSrc and the like are still written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OthersincJson OthersInc { get; set; }

                public long DeductionUs57iia { get; set; }
                public long Increliefus89AOS { get; set; }
                public long GrossTotIncome { get; set; }
                /// <summary>
                /// UsrDeductUndChapVIA and DeductUndChapVIA are separate objects with the same
                /// section amounts, so each section can hold two different figures.
                /// </summary>
                public UsrdeductundchapviaJson UsrDeductUndChapVIA { get; set; }
                public DeductundchapviaJson DeductUndChapVIA { get; set; }
                public long TotalIncome { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Exemptincagriothus10Json ExemptIncAgriOthUs10 { get; set; }

                /// <summary>
                /// One row of the notified income list: a country code string and an amount that is
                /// always written.
                /// </summary>
                public class IncomeNotified89ATypeJson
                {
                    public string NOT89ACountrycode { get; set; }
                    public long NOT89AAmount { get; set; }
                }

                /// <summary>
                /// The detail list is dropped when it is null, but TotalAllwncExemptUs10 is always
                /// written. No code here sums the list into it.
                /// </summary>
                public class Allwncexemptus10JSon
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AllwncExemptUs10DtlsType> AllwncExemptUs10Dtls { get; set; }

                    public long TotalAllwncExemptUs10 { get; set; }

                    public class AllwncExemptUs10DtlsType
                    {
                        public string SalNatureDesc { get; set; }
                        public string SalOthNatOfInc { get; set; }
                        /// <summary>
                        /// SalOthNatOfInc is written only when SalNatureDesc is exactly "OTH",
                        /// whatever its own value is. With "OTH" and a null SalOthNatOfInc, the key
                        /// appears with null. With any other nature, the text is dropped even when
                        /// it is filled in.
                        /// </summary>
                        public bool ShouldSerializeSalOthNatOfInc()
                        {
                            if (SalNatureDesc == "OTH")
                                return true;
                            else if (string.IsNullOrEmpty(SalOthNatOfInc))
                                return false;
                            else
                                return false;
                        }
                        public long SalOthAmount { get; set; }
                    }
                }

                /// <summary>
                /// OthersIncDtlsOthSrc has no attribute, so a null list follows the serializer's
                /// own null setting.
                /// </summary>
                public class OthersincJson
                {
                    public List<OthersIncDtlsOthSrcJson> OthersIncDtlsOthSrc { get; set; }

                    public class OthersIncDtlsOthSrcJson
                    {
                        public string OthSrcNatureDesc { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<NOT89AJson> NOT89A { get; set; }

                        public string OthSrcOthNatOfInc { get; set; }
                        /// <summary>
                        /// Unlike the salary allowance row, this text is gated only by being empty,
                        /// not by OthSrcNatureDesc.
                        /// </summary>
                        public bool ShouldSerializeOthSrcOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthSrcOthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthSrcOthAmount { get; set; }

                        /// <summary>
                        /// DividendInc and NOT89AInc are each dropped when they are null, and each
                        /// carries its own DateRange type.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public DividendIncJson DividendInc { get; set; }

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NOT89AIncJson NOT89AInc { get; set; }

                        public class NOT89AJson
                        {
                            public string NOT89ACountrycode { get; set; }
                            public long NOT89AAmount { get; set; }
                        }

                        public class DividendIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }

                            /// <summary>
                            /// Five date buckets, all longs. Once a DateRange object exists, all
                            /// five are written, unset ones as 0.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public long Upto15Of6 { get; set; }
                                public long Upto15Of9 { get; set; }
                                public long Up16Of9To15Of12 { get; set; }
                                public long Up16Of12To15Of3 { get; set; }
                                public long Up16Of3To31Of3 { get; set; }
                            }
                        }

                        public class NOT89AIncJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public DaterangeJSon DateRange { get; set; }

                            /// <summary>
                            /// Same shape as the DaterangeJSon inside DividendIncJson, but a
                            /// distinct nested type, so an instance of one cannot be assigned to
                            /// the other.
                            /// </summary>
                            public class DaterangeJSon
                            {
                                public long Upto15Of6 { get; set; }
                                public long Upto15Of9 { get; set; }
                                public long Up16Of9To15Of12 { get; set; }
                                public long Up16Of12To15Of3 { get; set; }
                                public long Up16Of3To31Of3 { get; set; }
                            }
                        }
                    }
                }

                /// <summary>
                /// The amounts are always written. Only the three UsrType strings have hooks.
                /// </summary>
                public class UsrdeductundchapviaJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    public string Section80DDUsrType { get; set; }
                    /// <summary>
                    /// Section80DDUsrType, Section80DDBUsrType and Section80UUsrType are each
                    /// omitted when null or empty. The matching amount is written either way.
                    /// </summary>
                    public bool ShouldSerializeSection80DDUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80DDUsrType))
                            return false;
                        else
                            return true;
                    }
                    public long Section80DD { get; set; }
                    public string Section80DDBUsrType { get; set; }
                    public bool ShouldSerializeSection80DDBUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80DDBUsrType))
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
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public string Section80UUsrType { get; set; }
                    public bool ShouldSerializeSection80UUsrType()
                    {
                        if (string.IsNullOrEmpty(Section80UUsrType))
                            return false;
                        else
                            return true;
                    }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    /// <summary>
                    /// TotalChapVIADeductions is stored, not computed, so it is the caller's job to
                    /// keep it equal to the section amounts.
                    /// </summary>
                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// Holds the same section amounts as UsrdeductundchapviaJson, without the type
                /// strings and without any hooks. Every field is written, 0 when unset.
                /// </summary>
                public class DeductundchapviaJson
                {
                    public long Section80C { get; set; }
                    public long Section80CCC { get; set; }
                    public long Section80CCDEmployeeOrSE { get; set; }
                    public long Section80CCD1B { get; set; }
                    public long Section80CCDEmployer { get; set; }
                    public long Section80D { get; set; }
                    public long Section80DD { get; set; }
                    public long Section80DDB { get; set; }
                    public long Section80E { get; set; }
                    public long Section80EE { get; set; }
                    public long Section80EEA { get; set; }
                    public long Section80EEB { get; set; }
                    public long Section80G { get; set; }
                    public long Section80GG { get; set; }
                    public long Section80GGA { get; set; }
                    public long Section80GGC { get; set; }
                    public long Section80U { get; set; }
                    public long Section80TTA { get; set; }
                    public long Section80TTB { get; set; }
                    public long AnyOthSec80CCH { get; set; }
                    public long TotalChapVIADeductions { get; set; }
                }

                /// <summary>
                /// The detail list is dropped when null, and the total is always written. Nothing
                /// here adds the list up.
                /// </summary>
                public class Exemptincagriothus10Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptIncAgriOthUs10DtlsJson> ExemptIncAgriOthUs10Dtls { get; set; }

                    public long ExemptIncAgriOthUs10Total { get; set; }

                    public class ExemptIncAgriOthUs10DtlsJson
                    {
                        public string NatureDesc { get; set; }
                        public string OthNatOfInc { get; set; }
                        /// <summary>
                        /// OthNatOfInc is omitted when null or empty. NatureDesc does not affect
                        /// it.
                        /// </summary>
                        public bool ShouldSerializeOthNatOfInc()
                        {
                            if (string.IsNullOrEmpty(OthNatOfInc))
                                return false;
                            else
                                return true;
                        }
                        public long OthAmount { get; set; }
                    }
                }
            }
            
            /// <summary>
            /// All fields are plain longs, and no arithmetic happens here. TotalIntrstPay sits
            /// beside the IntrstPay breakdown and is not derived from it, so the two must be kept
            /// in step by the caller.
            /// </summary>
            public class ITR1_TaxcomputationJSon
            {
                public long TotalTaxPayable { get; set; }
                public long Rebate87A { get; set; }
                public long TaxPayableOnRebate { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
                public long Section89 { get; set; }
                public long NetTaxLiability { get; set; }
                public long TotalIntrstPay { get; set; }
                public IntrstpayJson IntrstPay { get; set; }
                public long TotTaxPlusIntrstPay { get; set; }

                /// <summary>
                /// IntrstPay has no attribute. When it is set, all four interest and fee amounts
                /// are written, 0 when unset.
                /// </summary>
                public class IntrstpayJson
                {
                    public long IntrstPayUs234A { get; set; }
                    public long IntrstPayUs234B { get; set; }
                    public long IntrstPayUs234C { get; set; }
                    public long LateFilingFee234F { get; set; }
                }
            }
            
            /// <summary>
            /// BalTaxPayable and the TaxesPaid figures are independent fields, and nothing here
            /// relates them.
            /// </summary>
            public class TaxpaidJSon
            {
                public TaxespaidJson TaxesPaid { get; set; }
                public long BalTaxPayable { get; set; }

                public class TaxespaidJson
                {
                    public long AdvanceTax { get; set; }
                    public long TDS { get; set; }
                    public long TCS { get; set; }
                    public long SelfAssessmentTax { get; set; }
                    /// <summary>
                    /// TotalTaxesPaid is stored, not the sum of the four amounts above it.
                    /// </summary>
                    public long TotalTaxesPaid { get; set; }
                }
            }
            
            /// <summary>
            /// RefundDue is always written. BankAccountDtls and its list have no attributes, so
            /// null values follow the serializer's own setting.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue { get; set; }
                public BankaccountdtlsJson BankAccountDtls { get; set; }

                public class BankaccountdtlsJson
                {
                    public List<AddtnlbankdetailJson> AddtnlBankDetails { get; set; }

                    public class AddtnlbankdetailJson
                    {
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        /// <summary>
                        /// UseForRefund is free text, written as given. Nothing here limits how
                        /// many accounts may carry any particular value.
                        /// </summary>
                        public string UseForRefund { get; set; }
                    }
                }
            }

            /// <summary>
            /// Each of the four donation categories is dropped when it is null. The four totals
            /// below them are always written.
            /// </summary>
            public class Schedule80gJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentJson Don100Percent { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentnoapprreqdJson Don50PercentNoApprReqd { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don100percentapprreqdJson Don100PercentApprReqd { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Don50percentapprreqdJson Don50PercentApprReqd { get; set; }

                public long TotalDonationsUs80GCash { get; set; }
                public long TotalDonationsUs80GOtherMode { get; set; }
                public long TotalDonationsUs80G { get; set; }
                public long TotalEligibleDonationsUs80G { get; set; }

                /// <summary>
                /// Don100percentJson and the three category types after it share DoneewithpanJson
                /// for their rows, and each holds its own stored totals.
                /// </summary>
                public class Don100percentJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentCash { get; set; }
                    public long TotDon100PercentOtherMode { get; set; }
                    public long TotDon100Percent { get; set; }
                    public long TotEligibleDon100Percent { get; set; }
                }

                public class Don50percentnoapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentNoApprReqdCash { get; set; }
                    public long TotDon50PercentNoApprReqdOtherMode { get; set; }
                    public long TotDon50PercentNoApprReqd { get; set; }
                    public long TotEligibleDon50Percent { get; set; }
                }

                public class Don100percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon100PercentApprReqdCash { get; set; }
                    public long TotDon100PercentApprReqdOtherMode { get; set; }
                    public long TotDon100PercentApprReqd { get; set; }
                    public long TotEligibleDon100PercentApprReqd { get; set; }
                }

                public class Don50percentapprreqdJson
                {
                    public List<DoneewithpanJson> DoneeWithPan { get; set; }
                    public long TotDon50PercentApprReqdCash { get; set; }
                    public long TotDon50PercentApprReqdOtherMode { get; set; }
                    public long TotDon50PercentApprReqd { get; set; }
                    public long TotEligibleDon50PercentApprReqd { get; set; }
                }

                /// <summary>
                /// One donee row. ArnNbr and the other strings have no hooks, so they are written
                /// even when null, following the serializer's null setting.
                /// </summary>
                public class DoneewithpanJson
                {
                    public string DoneeWithPanName { get; set; }
                    public string DoneePAN { get; set; }
                    public string ArnNbr { get; set; }
                    public AddressdetailJson AddressDetail { get; set; }
                    public long DonationAmtCash { get; set; }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }

            /// <summary>
            /// The detail list is dropped when null. The four totals are always written and are not
            /// computed from the list.
            /// </summary>
            public class Schedule80ggaJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<DonationDtlsSciRsrchRuralDevJson> DonationDtlsSciRsrchRuralDev { get; set; }

                public long TotalDonationAmtCash80GGA { get; set; }
                public long TotalDonationAmtOtherMode80GGA { get; set; }
                public long TotalDonationsUs80GGA { get; set; }
                public long TotalEligibleDonationAmt80GGA { get; set; }

                public class DonationDtlsSciRsrchRuralDevJson
                {
                    public string RelevantClauseUndrDedClaimed { get; set; }
                    public string NameOfDonee { get; set; }
                    public AddressdetailJson AddressDetail { get; set; }
                    public string DoneePAN { get; set; }
                    public long DonationAmtCash { get; set; }
                    public string DonationAmtCashDate { get; set; }
                    /// <summary>
                    /// The cash date is written only when DonationAmtCash is not zero, even if the
                    /// date is null. For example, a cash amount of 5000 writes the date, and 0
                    /// omits it.
                    /// </summary>
                    public bool ShouldSerializeDonationAmtCashDate()
                    {
                        if (DonationAmtCash == 0)
                            return false;
                        else
                            return true;
                    }
                    public long DonationAmtOtherMode { get; set; }
                    public long DonationAmt { get; set; }
                    public long EligibleDonationAmt { get; set; }
                }
            }
            
            /// <summary>
            /// Sec80DSelfFamSrCtznHealth has no attribute. Its flags are strings, and every amount,
            /// including EligibleAmountOfDedn, is stored rather than computed.
            /// </summary>
            public class Schedule80dJSon
            {
                public Sec80dselffamsrctznhealthJSon Sec80DSelfFamSrCtznHealth { get; set; }

                public class Sec80dselffamsrctznhealthJSon
                {
                    public string SeniorCitizenFlag { get; set; }
                    public long SelfAndFamily { get; set; }
                    public long HealthInsPremSlfFam { get; set; }
                    public long PrevHlthChckUpSlfFam { get; set; }
                    public long SelfAndFamilySeniorCitizen { get; set; }
                    public long HlthInsPremSlfFamSrCtzn { get; set; }
                    public long PrevHlthChckUpSlfFamSrCtzn { get; set; }
                    public long MedicalExpSlfFamSrCtzn { get; set; }
                    public string ParentsSeniorCitizenFlag { get; set; }
                    public long Parents { get; set; }
                    public long HlthInsPremParents { get; set; }
                    public long PrevHlthChckUpParents { get; set; }
                    public long ParentsSeniorCitizen { get; set; }
                    public long HlthInsPremParentsSrCtzn { get; set; }
                    public long PrevHlthChckUpParentsSrCtzn { get; set; }
                    public long MedicalExpParentsSrCtzn { get; set; }
                    public long EligibleAmountOfDedn { get; set; }
                }
            }

            /// <summary>
            /// Each row names its deductor through the shared EmployerordeductororcollectdetlJson.
            /// TotalTDSonSalaries is not derived from the rows.
            /// </summary>
            public class TdsonsalariesJSon
            {
                public List<TdsonsalaryJson> TDSonSalary { get; set; }
                public long TotalTDSonSalaries { get; set; }

                public class TdsonsalaryJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                }
            }
            
            /// <summary>
            /// Same pattern as the salary schedule: a list of rows plus a total that is stored, not
            /// computed.
            /// </summary>
            public class TdsonoththansalsJSon
            {
                public List<TdsonoththansalJson> TDSonOthThanSal { get; set; }
                public long TotalTDSonOthThanSals { get; set; }

                public class TdsonoththansalJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long AmtForTaxDeduct { get; set; }
                    /// <summary>
                    /// DeductedYr is a string, written as given with no format check.
                    /// </summary>
                    public string DeductedYr { get; set; }
                    public long TotTDSOnAmtPaid { get; set; }
                    public long ClaimOutOfTotTDSOnAmtPaid { get; set; }
                }
            }
            
            /// <summary>
            /// TotalTDS3Details is declared before the list, so it is written before the rows.
            /// </summary>
            public class Scheduletds3dtlsJSon
            {
                public long TotalTDS3Details { get; set; }
                public List<Tds3detailsJson> TDS3Details { get; set; }

                public class Tds3detailsJson
                {
                    public string PANofTenant { get; set; }
                    public string AadhaarofTenant { get; set; }
                    /// <summary>
                    /// The tenant Aadhaar is omitted when null or empty. PANofTenant and
                    /// NameOfTenant have no hooks.
                    /// </summary>
                    public bool ShouldSerializeAadhaarofTenant()
                    {
                        if (string.IsNullOrEmpty(AadhaarofTenant))
                            return false;
                        else
                            return true;
                    }
                    public string NameOfTenant { get; set; }
                    public long GrsRcptToTaxDeduct { get; set; }
                    public string DeductedYr { get; set; }
                    public long TDSDeducted { get; set; }
                    public long TDSClaimed { get; set; }
                }
            }
            
            /// <summary>
            /// TotalSchTCS is written before the TCS rows, and is not computed from their amounts.
            /// </summary>
            public class ScheduletcsJSon
            {
                public long TotalSchTCS { get; set; }
                public List<TCSJson> TCS { get; set; }

                public class TCSJson
                {
                    public EmployerordeductororcollectdetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long AmtTaxCollected { get; set; }
                    public string CollectedYr { get; set; }
                    public long TotalTCS { get; set; }
                    public long AmtTCSClaimedThisYear { get; set; }
                }
            }
            
            /// <summary>
            /// A list of payment rows followed by a total that is always written.
            /// </summary>
            public class TaxpaymentsJSon
            {
                public List<TaxpaymentJson> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }

                public class TaxpaymentJson
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// PaymentType is omitted when null or empty. The other fields of the row are
                    /// always written.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    /// <summary>
                    /// SrlNoOfChaln is a long, so any leading zeros are lost. BSRCode and DateDep
                    /// are strings and keep their exact text.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
            }
            
            /// <summary>
            /// The declaration names, Capacity and Place are plain strings with no hooks.
            /// </summary>
            public class VerificationJSon
            {
                public DeclarationJson Declaration { get; set; }
                public string Capacity { get; set; }
                public string Place { get; set; }

                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
            }
            
            /// <summary>
            /// ReImbFrmGov is always written, 0 when unset, whenever this preparer object itself is
            /// present.
            /// </summary>
            public class TaxreturnpreparerJSon
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }
            
            /// <summary>
            /// Shared by the 80G and 80GGA donee rows. PinCode here is a long, while the personal
            /// address uses an int.
            /// </summary>
            public class AddressdetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            
            /// <summary>
            /// Shared by the rows of the salary TDS schedule, the other-than-salary TDS schedule
            /// and the TCS schedule. TAN and the name are written as given.
            /// </summary>
            public class EmployerordeductororcollectdetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
        }
    }
}
