/*
 * Defines the object graph that Json.NET writes out as, and reads back from, the ITR7 JSON
 * document. ITR7_23MainJson holds ITR, ITR holds ITR7, and each ITR7 property becomes one
 * top-level section whose shape comes from a nested class. No code here builds, computes or
 * validates return data. The only behavior is the ShouldSerialize methods and the
 * NullValueHandling.Ignore attributes, which Json.NET consults while writing so that empty
 * strings, zero numbers, null objects and null lists are left out rather than written. Reading
 * ignores these checks, so an absent key comes back as null for strings, objects and lists, and as
 * 0 for numbers.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7_23MainJson
    {

        /// <summary>
        /// Root of the graph. The serialized text starts with a single ITR key whose value is the
        /// ITRJson object. The property has no attribute, so a null ITR is written as null unless
        /// the serializer's settings ignore nulls.
        /// </summary>
        public ITRJson ITR { get; set; }
        /// <summary>
        /// Intermediate level whose only job is to place the ITR7 key one level below ITR. It adds
        /// no data and no checks of its own.
        /// </summary>
        public class ITRJson
        {

            /// <summary>
            /// Every section of the return is reached through this property. If it is left null,
            /// the output under default settings is an ITR object whose ITR7 value is null, with
            /// none of the sections below.
            /// </summary>
            public ITR7Json ITR7 { get; set; }
        }

            public partial class ITR7Json
            {

                /// <summary>
                /// CreationInfoJson
                /// </summary>
                public CreationInfoJson CreationInfo { get; set; }
                /// <summary>
                /// Metadata about the producing software and the JSON file. This class has no
                /// ShouldSerialize methods and no attributes, so all six strings are written on
                /// every serialization. A value the caller never set, such as Digest or
                /// IntermediaryCity, still produces its key, with a null value under default
                /// settings.
                /// </summary>
                public class CreationInfoJson                                                                                                                                                   
                {
                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string SWVersionNo { get; set; }

                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string SWCreatedBy { get; set; }

                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string JSONCreatedBy { get; set; }

                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string JSONCreationDate { get; set; }

                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string IntermediaryCity { get; set; }

                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string Digest { get; set; }

                }

                /// <summary>
                /// Form_ITR7Json
                /// </summary>
                public Form_ITR7Json Form_ITR7 { get; set; }
                /// <summary>
                /// Identifies the form and its schema. As in CreationInfoJson, no member is
                /// suppressed. FormName, Description, AssessmentYear, SchemaVer and FormVer always
                /// appear, and because they are strings they are written exactly as the caller
                /// formats them, with no numeric or pattern check.
                /// </summary>
                public class Form_ITR7Json                                                                                                                                                      
                {
                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string FormName { get; set; }

                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string Description { get; set; }

                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string AssessmentYear { get; set; }

                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string SchemaVer { get; set; }

                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string FormVer { get; set; }

                }

                /// <summary>
                /// PartA_GEN1Json
                /// </summary>
                public PartA_GEN1Json PartA_GEN1 { get; set; }
                /// <summary>
                /// Part A general section: OrgFirmInfo, three optional detail lists and
                /// FilingStatus. The three lists carry NullValueHandling.Ignore, so a null list
                /// drops its key while an empty list is still written as []. Nothing in this class
                /// ties ProjectOrInstDtls to ProjectOrInstDtlsFlg, so the flag and the list are
                /// emitted independently and any agreement between them is left to the caller.
                /// </summary>
                public class PartA_GEN1Json                                                                                                           
                {
                    /// <summary>
                    /// OrgFirmInfoJson
                    /// </summary>
                    public OrgFirmInfoJson OrgFirmInfo { get; set; }
                    /// <summary>
                    /// Identity and contact data of the assessee. AssesseeName, PAN, Address,
                    /// DateOFFormOrIncorp, StatusOrCompanyType, ReturnFurnishedSec and
                    /// SecExemptionClaimed have no guard and are always written, as null when unset
                    /// under default settings. SubStatus is the only member dropped when null or
                    /// empty.
                    /// </summary>
                    public class OrgFirmInfoJson                                                                   
                    {

                        /// <summary>
                        /// AssesseeNameJson
                        /// </summary>
                        public AssesseeNameJson AssesseeName { get; set; }
                        /// <summary>
                        /// Wraps the single name string in its own object, so the output nests it
                        /// as AssesseeName.SurNameOrOrgName. The value is written even when it is
                        /// null or empty, because this class has no ShouldSerialize method.
                        /// </summary>
                        public class AssesseeNameJson                                          
                        {
                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string SurNameOrOrgName { get; set; }

                        }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string PAN { get; set; }

                        /// <summary>
                        /// AddressJson
                        /// </summary>
                        public AddressJson Address { get; set; }
                        /// <summary>
                        /// Postal and contact details, guarded by three kinds of test. ResidenceNo
                        /// and LocalityOrArea rely on Shared.IsValidText alone. ResidenceName and
                        /// RoadOrStreet apply a null/empty test first and then Shared.IsValidText.
                        /// The other guarded members use a plain null/empty or nonzero test.
                        /// CityOrTownOrDistrict, StateCode, CountryCodeMobile, MobileNo and
                        /// EmailAddress have no guard and are written even when null or 0.
                        /// </summary>
                        public class AddressJson                                          
                        {
                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string ResidenceNo { get; set; }

                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeResidenceNo()
                            {
                                // Json.NET finds this method by its name, ShouldSerialize plus the
                                // property name. Renaming ResidenceNo without renaming the method
                                // would silently stop the check from running. The decision rests
                                // entirely on Shared.IsValidText, so null and empty values are
                                // passed to that helper, and its answer for them decides whether
                                // the key appears.
                                if (Shared.IsValidText(ResidenceNo))

                                    return (true);

                                // Any ResidenceNo that IsValidText rejects is left out of the
                                // output entirely, rather than written as an empty or null string.
                                return (false);
                            }


                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string ResidenceName { get; set; }

                            
                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeResidenceName()
                            {
                                // Null or empty is rejected here before Shared.IsValidText runs,
                                // so this method only ever hands the helper a string of at least
                                // one character. For example, "" returns false at once, while " "
                                // passes this test and is then judged by IsValidText.
                                if (string.IsNullOrEmpty(ResidenceName))

                                    return (false); //Do not serialize

                                else 

                                if (Shared.IsValidText(ResidenceName))

                                    return (true);

                                // Reached when IsValidText rejects a non-empty ResidenceName. The
                                // property is then omitted just as if it were empty.
                                return (false);
                            }
                            


                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string RoadOrStreet { get; set; }

                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeRoadOrStreet()
                            {

                                // Same two-step test as ResidenceName. Despite the indentation,
                                // the else binds to the if that follows it. A null or empty
                                // RoadOrStreet is dropped without calling the helper, and a
                                // non-empty one is written only if Shared.IsValidText accepts it.
                                if (string.IsNullOrEmpty(RoadOrStreet))

                                    return (false); //Do not serialize

                                else


                                    if (Shared.IsValidText(RoadOrStreet))

                                    return (true);

                                // Fall-through for a non-empty RoadOrStreet that IsValidText
                                // rejects. The key is left out.
                                return (false);
                            }

                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string LocalityOrArea { get; set; }


                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeLocalityOrArea()
                            {
                                // Unlike ResidenceName and RoadOrStreet, there is no null/empty
                                // pre-check here. A null or empty LocalityOrArea is therefore
                                // settled by whatever Shared.IsValidText returns for it.
                                if (Shared.IsValidText(LocalityOrArea))

                                    return (true);

                                // Omits LocalityOrArea whenever the helper rejects it.
                                return (false);
                            }
                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string CityOrTownOrDistrict { get; set; }

                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string StateCode { get; set; }

                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string CountryCode { get; set; }


                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeCountryCode()
                            {
                                // Only a null or empty CountryCode is dropped. Any other text,
                                // including whitespace, is written as given, with no length or
                                // format check.
                                if (string.IsNullOrEmpty(CountryCode))

                                    return (false); //Do not serialize

                                // Any non-empty CountryCode is serialized, including one made only
                                // of spaces.
                                return (true);
                            }

                            /// <summary>
                            /// Int32DataType
                            /// </summary>
                            public int PinCode { get; set; }

                            
                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializePinCode()
                            {
                                // PinCode is an int, so an unset value is 0 rather than null, and
                                // this check treats 0 as absent. For example, 560001 is written
                                // and 0 drops the key. A negative number is nonzero, so it would
                                // also be written.
                                if (PinCode != 0)

                                    return (true);

                                // A zero PinCode is omitted. Because reading leaves a missing
                                // PinCode at 0, a file without the key is written back without it.
                                return (false);
                            }
                            


                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string ZipCode { get; set; }

                            
                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeZipCode()
                            {
                                // ZipCode is a string kept separate from the numeric PinCode, and
                                // it is suppressed only when null or empty. The two are checked
                                // independently, so both can appear in the same address.
                                if (string.IsNullOrEmpty(ZipCode))

                                    return (false); //Do not serialize

                                // Any non-empty ZipCode is written, with no format check.
                                return (true);
                            }
                            

                            /// <summary>
                            /// PhoneJson
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public PhoneJson Phone { get; set; }
                            /// <summary>
                            /// Optional phone number. The Phone property above is dropped when
                            /// null. Once an instance exists, STDcode and PhoneNo have no guards,
                            /// so an instance left at defaults is written as
                            /// {"STDcode":0,"PhoneNo":0}. Leaving Phone null is the only way to
                            /// omit the phone entirely.
                            /// </summary>
                            public class PhoneJson                       
                            {
                                /// <summary>
                                /// Int32DataType
                                /// </summary>
                                public int STDcode { get; set; }

                                /// <summary>
                                /// Int64DataType
                                /// </summary>
                                public long PhoneNo { get; set; }

                            }

                            /// <summary>
                            /// Int64DataType
                            /// </summary>
                            public long Fax { get; set; }

                            
                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeFax()
                            {
                                // Fax is a long that defaults to 0, and 0 is treated as no fax.
                                // For example, 0 omits the key, while any other value, including a
                                // negative one, is written.
                                if (Fax != 0)

                                    return (true);

                                // A zero Fax is left out of the output.
                                return (false);
                            }
                            


                            /// <summary>
                            /// Int32DataType
                            /// </summary>
                            public int CountryCodeMobile { get; set; }

                            /// <summary>
                            /// Int64DataType
                            /// </summary>
                            public long MobileNo { get; set; }

                            /// <summary>
                            /// Int32DataType
                            /// </summary>
                            public int CountryCodeMobileNoSec { get; set; }


                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeCountryCodeMobileNoSec()
                            {
                                // The secondary mobile's country code is written only when
                                // nonzero, whereas the primary CountryCodeMobile and MobileNo are
                                // written even at 0. The secondary code and MobileNoSec are
                                // checked separately, so one can be written without the other.
                                if (CountryCodeMobileNoSec != 0)

                                    return (true);

                                // A zero secondary country code is omitted.
                                return (false);
                            }

                            /// <summary>
                            /// Int64DataType
                            /// </summary>
                            public long MobileNoSec { get; set; }

                           
                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeMobileNoSec()
                            {
                                // MobileNoSec is a long and is omitted at its default of 0. A
                                // nonzero value gets no length or range check before it is
                                // written.
                                if (MobileNoSec != 0)

                                    return (true);

                                // A zero MobileNoSec is dropped.
                                return (false);
                            }
                            


                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string EmailAddress { get; set; }

                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string EmailAddressSecondary { get; set; }


                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeEmailAddressSecondary()
                            {
                                // Only the secondary address is optional; EmailAddress above has
                                // no guard and is always written. A null or empty
                                // EmailAddressSecondary drops the key, while any non-empty text is
                                // written without validation.
                                if (string.IsNullOrEmpty(EmailAddressSecondary))

                                    return (false); //Do not serialize

                                // A non-empty secondary e-mail address is written as given.
                                return (true);
                            }

                        }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string DateOFFormOrIncorp { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string StatusOrCompanyType { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string SubStatus { get; set; }

                        
                        /// <summary>
                        /// ShouldSerialize
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeSubStatus()
                        {
                            // SubStatus is the one optional string of OrgFirmInfoJson. Null or ""
                            // omits it, and any other text is written as is.
                            if (string.IsNullOrEmpty(SubStatus))

                                return (false); //Do not serialize

                            // A non-empty SubStatus is written.
                            return (true);
                        }
                        


                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string ReturnFurnishedSec { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string SecExemptionClaimed { get; set; }

                    }

                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string ProjectOrInstDtlsFlg { get; set; }

                    /// <summary>
                    /// ShouldSerialize
                    /// </summary>
                    /// <returns></returns>
                    public bool ShouldSerializeProjectOrInstDtlsFlg()
                    {
                        // Drops the flag when it is null or empty. This check looks only at the
                        // flag itself: the ProjectOrInstDtls list below is written whenever it is
                        // non-null, whatever the flag holds.
                        if (string.IsNullOrEmpty(ProjectOrInstDtlsFlg))
                            return (false); //Do not serialize
                        // A non-empty flag is written, whatever its text.
                        return (true);
                    }


                    /// <summary>
                    /// List ProjectOrInstDtlsJson
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ProjectOrInstDtlsJson> ProjectOrInstDtls { get; set; }
                    /// <summary>
                    /// One entry of the ProjectOrInstDtls list. Its three strings have no guards,
                    /// so every entry writes all three keys, with null values under default
                    /// settings. It is the list itself that gets left out when null.
                    /// </summary>
                    public class ProjectOrInstDtlsJson               
                    {
                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string NameOfProjectOrInst { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string ActivityNature { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string ClassificationCode { get; set; }

                    }

                    /// <summary>
                    /// List RegApprUnderITADtlsJson
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<RegApprUnderITADtlsJson> RegApprUnderITADtls { get; set; }
                    /// <summary>
                    /// One entry of RegApprUnderITADtls. Five strings are always written and only
                    /// EffectiveDate is optional. The dates here are plain strings, so their format
                    /// is whatever the caller supplies.
                    /// </summary>
                    public class RegApprUnderITADtlsJson             
                    {
                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string SectionRegistered { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string RegSecExmpClaimed { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string RegApprovalDate { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string ApprovalRegistrationNo { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string ApprovingAuthority { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string EffectiveDate { get; set; }

                        /// <summary>
                        /// ShouldSerialize
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeEffectiveDate()
                        {
                            // EffectiveDate is dropped when null or empty, so an entry without one
                            // simply lacks the key instead of carrying an empty value.
                            if (string.IsNullOrEmpty(EffectiveDate))

                                return (false); //Do not serialize

                            // A non-empty EffectiveDate is written unparsed.
                            return (true);
                        }
                    }

                    /// <summary>
                    /// List RegApprUnderOthITADtlsJson
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<RegApprUnderOthITADtlsJson> RegApprUnderOthITADtls { get; set; }
                    /// <summary>
                    /// One entry of RegApprUnderOthITADtls. Compared with RegApprUnderITADtlsJson,
                    /// it has LawRegistered and an optional OtherLawDesc in place of
                    /// SectionRegistered and RegSecExmpClaimed, and it names its date RegApprDate.
                    /// OtherLawDesc and EffectiveDate are optional; the other members are always
                    /// written.
                    /// </summary>
                    public class RegApprUnderOthITADtlsJson          
                    {
                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string LawRegistered { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string OtherLawDesc { get; set; }

                        /// <summary>
                        /// ShouldSerialize
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeOtherLawDesc()
                        {
                            // OtherLawDesc is omitted when null or empty. Nothing here links it to
                            // the value of LawRegistered, so a description is written whenever it
                            // is non-empty.
                            if (string.IsNullOrEmpty(OtherLawDesc))

                                return (false); //Do not serialize

                            // A non-empty OtherLawDesc is written.
                            return (true);
                        }
                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string RegApprDate { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string ApprovalRegistrationNo { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string ApprovingAuthority { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string EffectiveDate { get; set; }

                        /// <summary>
                        /// ShouldSerialize
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeEffectiveDate()
                        {
                            // Same rule as EffectiveDate in RegApprUnderITADtlsJson: a null or
                            // empty value drops the key.
                            if (string.IsNullOrEmpty(EffectiveDate))

                                return (false); //Do not serialize

                            // A non-empty EffectiveDate is written.
                            return (true);
                        }
                    }

                    /// <summary>
                    /// FilingStatusJson
                    /// </summary>
                    public FilingStatusJson FilingStatus { get; set; }
                    /// <summary>
                    /// Filing details. ReturnFileSec and ResidentialStatus have no guard and are
                    /// always written, ReturnFileSec as null when unset under default settings.
                    /// PartnerInFirmFlg and HeldUnlistedEqShrPrYrFlg are also always written.
                    /// AsseseeRepFlg, ClaimUS9090A91Flg and the notice and date strings are dropped
                    /// when empty. The AssesseeRep, PartnerInFirm and HeldUnlistedEqShrPrYr objects
                    /// are dropped when null, and no flag is tied to its object by code.
                    /// </summary>
                    public class FilingStatusJson                                    
                    {
                        /// <summary>
                        /// ReturnFileSecJson
                        /// </summary>
                        public ReturnFileSecJson ReturnFileSec { get; set; }
                        /// <summary>
                        /// Wraps IncomeTaxSec in its own object. The int has no guard, so an unset
                        /// value is written as 0 rather than omitted.
                        /// </summary>
                        public class ReturnFileSecJson                   
                        {
                            /// <summary>
                            /// Int32DataType
                            /// </summary>
                            public int IncomeTaxSec { get; set; }

                        }

                        /// <summary>
                        /// Int64DataType
                        /// </summary>
                        public long ReceiptNo { get; set; }

                        /// <summary>
                        /// ShouldSerialize
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeReceiptNo()
                        {
                            // ReceiptNo is a long that defaults to 0, and this check treats 0 as
                            // absent. Any nonzero value is written.
                            if (ReceiptNo != 0)

                                return (true);

                            // A zero ReceiptNo is omitted.
                            return (false);
                        }
                        

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string OrigRetFiledDate { get; set; }

                        /// <summary>
                        /// ShouldSerialize
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeOrigRetFiledDate()
                        {
                            // OrigRetFiledDate is written only when non-empty. As a string, it is
                            // sent exactly as supplied, without any date parsing.
                            if (string.IsNullOrEmpty(OrigRetFiledDate))

                                return (false); //Do not serialize

                            // A non-empty OrigRetFiledDate is written.
                            return (true);
                        }
                        

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string UniqueNumNoticeUs { get; set; }

                        /// <summary>
                        /// ShouldSerialize
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeUniqueNumNoticeUs()
                        {
                            // UniqueNumNoticeUs is dropped when null or empty. It and
                            // NoticeDateUnderSec are checked separately, so the output can contain
                            // one without the other.
                            if (string.IsNullOrEmpty(UniqueNumNoticeUs))

                                return (false); //Do not serialize

                            // A non-empty UniqueNumNoticeUs is written.
                            return (true);
                        }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string NoticeDateUnderSec { get; set; }

                        /// <summary>
                        /// ShouldSerialize
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeNoticeDateUnderSec()
                        {
                            // The same null/empty test applies to NoticeDateUnderSec,
                            // independently of UniqueNumNoticeUs.
                            if (string.IsNullOrEmpty(NoticeDateUnderSec))

                                return (false); //Do not serialize

                            // A non-empty NoticeDateUnderSec is written.
                            return (true);
                        }
                        

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string ResidentialStatus { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string ClaimUS9090A91Flg { get; set; }

                        /// <summary>
                        /// ShouldSerialize
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeClaimUS9090A91Flg()
                        {
                            // ClaimUS9090A91Flg is omitted when null or empty. Any non-empty text
                            // is written, not only values from a fixed set.
                            if (string.IsNullOrEmpty(ClaimUS9090A91Flg))

                                return (false); //Do not serialize

                            // A non-empty flag is written.
                            return (true);
                        }
                        

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string AsseseeRepFlg { get; set; }

                        /// <summary>
                        /// ShouldSerialize
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeAsseseeRepFlg()
                        {
                            // AsseseeRepFlg is dropped when null or empty. The property name is
                            // also the JSON key by default, and it must match the method name.
                            // Changing its spelling therefore changes the output key, and the
                            // guard stops working unless the method is renamed too.
                            if (string.IsNullOrEmpty(AsseseeRepFlg))

                                return (false); //Do not serialize

                            // A non-empty AsseseeRepFlg is written.
                            return (true);
                        }
                        

                        /// <summary>
                        /// AssesseeRepJson
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public AssesseeRepJson AssesseeRep { get; set; }
                        /// <summary>
                        /// Representative details, written only when AssesseeRep is non-null. Once
                        /// the object exists, RepName, RepCapacity and RepAddress are always
                        /// written, while RepPAN and RepAadhaar are dropped when null or empty.
                        /// </summary>
                        public class AssesseeRepJson             
                        {
                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string RepName { get; set; }

                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string RepCapacity { get; set; }

                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string RepAddress { get; set; }

                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string RepPAN { get; set; }

                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeRepPAN()
                            {
                                // RepPAN is omitted when null or empty. No format check happens
                                // here.
                                if (string.IsNullOrEmpty(RepPAN))

                                    return (false); //Do not serialize

                                // A non-empty RepPAN is written as given.
                                return (true);
                            }
                            

                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string RepAadhaar { get; set; }

                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializeRepAadhaar()
                            {
                                // RepAadhaar follows the same rule as RepPAN and is checked
                                // independently of it, so either can appear alone.
                                if (string.IsNullOrEmpty(RepAadhaar))

                                    return (false); //Do not serialize

                                // A non-empty RepAadhaar is written.
                                return (true);
                            }
                        }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string PartnerInFirmFlg { get; set; }

                        /// <summary>
                        /// PartnerInFirmJson
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PartnerInFirmJson PartnerInFirm { get; set; }
                        /// <summary>
                        /// Container written only when PartnerInFirm is non-null. Its
                        /// PartnerInFirmDtls list has no attribute, so a container with a null list
                        /// writes the key with a null value under default settings, and an empty
                        /// list is written as [].
                        /// </summary>
                        public class PartnerInFirmJson                   
                        {
                            /// <summary>
                            /// List PartnerInFirmDtlsJson
                            /// </summary>
                            public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }
                            /// <summary>
                            /// One firm entry. NameOfFirm and PAN have no guards and are written
                            /// for every entry, including empty or null values.
                            /// </summary>
                            public class PartnerInFirmDtlsJson   
                            {
                                /// <summary>
                                /// StringDataType
                                /// </summary>
                                public string NameOfFirm { get; set; }

                                /// <summary>
                                /// StringDataType
                                /// </summary>
                                public string PAN { get; set; }

                            }

                        }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string HeldUnlistedEqShrPrYrFlg { get; set; }

                        /// <summary>
                        /// HeldUnlistedEqShrPrYrJson
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }
                        /// <summary>
                        /// Container for the share holdings, written only when
                        /// HeldUnlistedEqShrPrYr is non-null. Like PartnerInFirmJson, its list has
                        /// no null handling of its own, so a null list is written as null under
                        /// default settings.
                        /// </summary>
                        public class HeldUnlistedEqShrPrYrJson           
                        {
                            /// <summary>
                            /// List HeldUnlistedEqShrPrYrDtlsJson
                            /// </summary>
                            public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }
                            /// <summary>
                            /// One holding. OpngBalNumberOfShares, OpngBalCostOfAcquisition,
                            /// ClsngBalNumberOfShares and ClsngBalCostOfAcquisition have no guard
                            /// and are always written, even at 0. PAN and the acquisition,
                            /// per-share and transfer figures are omitted when empty or zero. No
                            /// code here computes or checks the ClsngBal values from the others;
                            /// every value is stored exactly as the caller sets it.
                            /// </summary>
                            public class HeldUnlistedEqShrPrYrDtlsJson      
                            {
                                /// <summary>
                                /// StringDataType
                                /// </summary>
                                public string NameOfCompany { get; set; }

                                /// <summary>
                                /// StringDataType
                                /// </summary>
                                public string CompanyType { get; set; }

                                /// <summary>
                                /// StringDataType
                                /// </summary>
                                public string PAN { get; set; }

                                /// <summary>
                                /// ShouldSerialize
                                /// </summary>
                                /// <returns></returns>
                                public bool ShouldSerializePAN()
                                {
                                    // This entry's PAN is optional, unlike the PAN in
                                    // OrgFirmInfoJson and PartnerInFirmDtlsJson. A null or empty
                                    // value drops the key.
                                    if (string.IsNullOrEmpty(PAN))

                                        return (false); //Do not serialize

                                    // A non-empty PAN is written.
                                    return (true);
                                }
                                

                                /// <summary>
                                /// Int64DataType
                                /// </summary>
                                public long OpngBalNumberOfShares { get; set; }

                                /// <summary>
                                /// Int64DataType
                                /// </summary>
                                public long OpngBalCostOfAcquisition { get; set; }

                                /// <summary>
                                /// Int64DataType
                                /// </summary>
                                public long ShrAcqDurYrNumberOfShares { get; set; }

                                /// <summary>
                                /// ShouldSerialize
                                /// </summary>
                                /// <returns></returns>
                                public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                                {
                                    // A holding with no shares acquired during the year keeps
                                    // ShrAcqDurYrNumberOfShares at 0, which omits the key. For
                                    // example, 0 is dropped and 100 is written.
                                    if (ShrAcqDurYrNumberOfShares != 0)

                                        return (true);

                                    // A zero acquired count is omitted.
                                    return (false);
                                }
                                

                                /// <summary>
                                /// Int64DataType
                                /// </summary>
                                public long FaceValuePerShare { get; set; }

                                /// <summary>
                                /// ShouldSerialize
                                /// </summary>
                                /// <returns></returns>
                                public bool ShouldSerializeFaceValuePerShare()
                                {
                                    // FaceValuePerShare is a long, so it cannot hold a fractional
                                    // amount. A value of 0 is treated as absent and omitted.
                                    if (FaceValuePerShare != 0)

                                        return (true);

                                    // A zero face value is dropped.
                                    return (false);
                                }
                                


                                /// <summary>
                                /// Int64DataType
                                /// </summary>
                                public long IssuePricePerShare { get; set; }

                                /// <summary>
                                /// ShouldSerialize
                                /// </summary>
                                /// <returns></returns>
                                public bool ShouldSerializeIssuePricePerShare()
                                {
                                    // IssuePricePerShare is written only when nonzero. It is
                                    // checked separately from PurchasePricePerShare, so either,
                                    // both or neither may appear.
                                    if (IssuePricePerShare != 0)

                                        return (true);

                                    // A zero issue price is omitted.
                                    return (false);
                                }
                                

                                /// <summary>
                                /// Int64DataType
                                /// </summary>
                                public long PurchasePricePerShare { get; set; }

                                /// <summary>
                                /// ShouldSerialize
                                /// </summary>
                                /// <returns></returns>
                                public bool ShouldSerializePurchasePricePerShare()
                                {
                                    // PurchasePricePerShare is omitted at 0 and written for any
                                    // other value, negative included.
                                    if (PurchasePricePerShare != 0)

                                        return (true);

                                    // A zero purchase price is dropped.
                                    return (false);
                                }
                                

                                /// <summary>
                                /// Int64DataType
                                /// </summary>
                                public long ShrTrnfNumberOfShares { get; set; }

                                /// <summary>
                                /// ShouldSerialize
                                /// </summary>
                                /// <returns></returns>
                                public bool ShouldSerializeShrTrnfNumberOfShares()
                                {
                                    // ShrTrnfNumberOfShares is omitted at 0.
                                    // ShrTrnfSaleConsideration is checked on its own, so a count
                                    // can be written without a consideration, and the reverse.
                                    if (ShrTrnfNumberOfShares != 0)

                                        return (true);

                                    // A zero transfer count is omitted.
                                    return (false);
                                }
                                

                                /// <summary>
                                /// Int64DataType
                                /// </summary>
                                public long ShrTrnfSaleConsideration { get; set; }

                                /// <summary>
                                /// ShouldSerialize
                                /// </summary>
                                /// <returns></returns>
                                public bool ShouldSerializeShrTrnfSaleConsideration()
                                {
                                    // ShrTrnfSaleConsideration is written only when nonzero.
                                    if (ShrTrnfSaleConsideration != 0)

                                        return (true);

                                    // A zero consideration is dropped.
                                    return (false);
                                }
                                

                                /// <summary>
                                /// Int64DataType
                                /// </summary>
                                public long ClsngBalNumberOfShares { get; set; }

                                /// <summary>
                                /// Int64DataType
                                /// </summary>
                                public long ClsngBalCostOfAcquisition { get; set; }

                            }

                        }

                    }

                }

                /// <summary>
                /// PartA_GEN2Json
                /// </summary>
                public PartA_GEN2Json PartA_GEN2 { get; set; }
                public partial class PartA_GEN2Json                                                                                                           
                {
                    /// <summary>
                    /// OtherDetailsFor7Json
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public OtherDetailsFor7Json OtherDetailsFor7 { get; set; }
                    public partial class OtherDetailsFor7Json                                                                              
                    {
                        /// <summary>
                        /// OtherDetailsUs2_15Json
                        /// </summary>
                        public OtherDetailsUs2_15Json OtherDetailsUs2_15 { get; set; }
                        public partial class OtherDetailsUs2_15Json          
                        {
                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string CharitablePurposeOfGeneralPublic { get; set; }

                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string ActivityNature2_15 { get; set; }

                            /// <summary>
                            /// DiscreteDoubleDataType
                            /// </summary>
                            public double PercntNatureOfTrade { get; set; }

                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializePercntNatureOfTrade()
                            {
                                // PercntNatureOfTrade is a double compared with 0 exactly. Both
                                // 0.0 and -0.0 equal 0 and omit the key, 12.5 is written, and NaN
                                // compares unequal to 0, so it passes this check. No 0 to 100
                                // range is enforced here.
                                if (PercntNatureOfTrade != 0) 

                                    return (true);

                                // A zero percentage is omitted.
                                return (false);
                            }
                            

                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string ActivityRendering2_15 { get; set; }

                            /// <summary>
                            /// DiscreteDoubleDataType
                            /// </summary>
                            public double PercntAnyTrade { get; set; }

                            /// <summary>
                            /// ShouldSerialize
                            /// </summary>
                            /// <returns></returns>
                            public bool ShouldSerializePercntAnyTrade()
                            {
                                // Same exact-zero test for PercntAnyTrade, checked independently
                                // of PercntNatureOfTrade. Even a tiny value such as 0.0001 is
                                // nonzero and is written.
                                if (PercntAnyTrade != 0)

                                    return (true);

                                // A zero percentage is omitted.
                                return (false);
                            }
                            
                        }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string ChangeInActivitiesDuringYr { get; set; }

                        /// <summary>
                        /// ShouldSerialize
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeChangeInActivitiesDuringYr()
                        {
                            // ChangeInActivitiesDuringYr is dropped when null or empty.
                            // DateOfChange is checked separately, so nothing here requires a date
                            // when a change is reported.
                            if (string.IsNullOrEmpty(ChangeInActivitiesDuringYr))

                                return (false); //Do not serialize

                            // A non-empty value is written, whatever its text.
                            return (true);
                        }
                        

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string DateOfChange { get; set; }

                        /// <summary>
                        /// ShouldSerialize
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeDateOfChange()
                        {
                            // DateOfChange is omitted when null or empty, whatever
                            // ChangeInActivitiesDuringYr holds.
                            if (string.IsNullOrEmpty(DateOfChange))

                                return (false); //Do not serialize

                            // A non-empty DateOfChange is written.
                            return (true);
                        }
                        

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string FreshRegSec12A { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string FreshRegGrantedUs12AA { get; set; }

                        /// <summary>
                        /// StringDataType
                        /// </summary>
                        public string DateOfFreshReg { get; set; }

                        /// <summary>
                        /// ShouldSerialize
                        /// </summary>
                        /// <returns></returns>
                        public bool ShouldSerializeDateOfFreshReg()
                        {
                            // DateOfFreshReg is optional, while FreshRegSec12A and
                            // FreshRegGrantedUs12AA just above have no guard and are always
                            // written, as null when unset under default settings.
                            if (string.IsNullOrEmpty(DateOfFreshReg))

                                return (false); //Do not serialize

                            // A non-empty DateOfFreshReg is written as supplied.
                            return (true);
                        }
                        

                        /// <summary>
                        /// OtherDetailsFCJson
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public OtherDetailsFCJson OtherDetailsFC { get; set; }

                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string FirstReturnFlag { get; set; }

                            /// <summary>
                            /// StringDataType
                            /// </summary>
                            public string ProvisionsSec1310Applcbl { get; set; }

                    }

                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string LiableSec44ABflg { get; set; }

                    /// <summary>
                    /// List AuditDetailsJson
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuditDetailsJson> AuditDetails { get; set; }

                    /// <summary>
                    /// StringDataType
                    /// </summary>
                    public string LiableAnyOthThnINTActflg { get; set; }

                    /// <summary>
                    /// List LiableAnyOthThnINTActDetailsJson
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<LiableAnyOthThnINTActDetailsJson> LiableAnyOthThnINTActDetails { get; set; }

                    /// <summary>
                    /// List PartnerOrMemberInfoJson
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }

                    /// <summary>
                    /// List AuthorFounderDtls5percentJson
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuthorFounderDtls5percentJson> AuthorFounderDtls5percent { get; set; }

                    /// <summary>
                    /// List AuthorFounderDtls5percentNonIndJson
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<AuthorFounderDtls5percentNonIndJson> AuthorFounderDtls5percentNonInd { get; set; }

                    /// <summary>
                    /// List ContributionUs13_3bDtlsJson
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ContributionUs13_3bDtlsJson> ContributionUs13_3bDtls { get; set; }

                    /// <summary>
                    /// List ContributionHUFDtlsJson
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ContributionHUFDtlsJson> ContributionHUFDtls { get; set; }

                }

                /// <summary>
                /// ITRScheduleIJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleIJson ITRScheduleI { get; set; }

                /// <summary>
                /// ITRScheduleIAJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleIAJson ITRScheduleIA { get; set; }

                /// <summary>
                /// ITRScheduleDJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleDJson ITRScheduleD { get; set; }

                /// <summary>
                /// ITRScheduleDAJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleDAJson ITRScheduleDA { get; set; }

                /// <summary>
                /// ITRScheduleJJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleJJson ITRScheduleJ { get; set; }

                /// <summary>
                /// PARTA_BSJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PARTA_BSJson PARTA_BS { get; set; }

                /// <summary>
                /// ITRScheduleRJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRScheduleRJson ITRScheduleR { get; set; }

                /// <summary>
                /// ScheduleVDAJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleVDAJson ScheduleVDA { get; set; }

                /// <summary>
                /// ScheduleLAJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleLAJson ScheduleLA { get; set; }

                /// <summary>
                /// ScheduleETJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleETJson ScheduleET { get; set; }

                /// <summary>
                /// ScheduleVCJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleVCJson ScheduleVC { get; set; }

                /// <summary>
                /// ScheduleAIJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAIJson ScheduleAI { get; set; }

                /// <summary>
                /// ScheduleAJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleAJson ScheduleA { get; set; }

                /// <summary>
                /// ScheduleIE_IJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIE_IJson ScheduleIE_I { get; set; }

                /// <summary>
                /// ScheduleIE_IIJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIE_IIJson ScheduleIE_II { get; set; }

                /// <summary>
                /// ScheduleIE_IIIJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIE_IIIJson ScheduleIE_III { get; set; }

                /// <summary>
                /// ScheduleIE_IVJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIE_IVJson ScheduleIE_IV { get; set; }

                /// <summary>
                /// ScheduleHPJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }

                /// <summary>
                /// ScheduleCGJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCGJson ScheduleCG { get; set; }

                /// <summary>
                /// ScheduleOSJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleOSJson ScheduleOS { get; set; }

                /// <summary>
                /// ScheduleOAJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleOAJson ScheduleOA { get; set; }

                /// <summary>
                /// CorpScheduleBPJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CorpScheduleBPJson CorpScheduleBP { get; set; }

                /// <summary>
                /// ScheduleCYLAJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleCYLAJson ScheduleCYLA { get; set; }

                /// <summary>
                /// SchedulePTIJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }

                /// <summary>
                /// ScheduleSIJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSIJson ScheduleSI { get; set; }

                /// <summary>
                /// Schedule115TDJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115TDJson Schedule115TD { get; set; }

                /// <summary>
                /// Schedule115BBIJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule115BBIJson Schedule115BBI { get; set; }

                /// <summary>
                /// ScheduleFSIJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI { get; set; }

                /// <summary>
                /// ScheduleTR1Json
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTR1Json ScheduleTR1 { get; set; }

                /// <summary>
                /// ScheduleFAJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleFAJson ScheduleFA { get; set; }

                /// <summary>
                /// ScheduleSHJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleSHJson ScheduleSH { get; set; }

                /// <summary>
                /// PartB_TIJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartB_TIJson PartB_TI { get; set; }

                /// <summary>
                /// PartB_TTIJson
                /// </summary>
                public PartB_TTIJson PartB_TTI { get; set; }

                /// <summary>
                /// PartB_TI2Json
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartB_TI2Json PartB_TI2 { get; set; }

                /// <summary>
                /// PartB_TI3Json
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartB_TI3Json PartB_TI3 { get; set; }

                /// <summary>
                /// ScheduleITJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT { get; set; }

                /// <summary>
                /// ScheduleTDS2Json
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2 { get; set; }

                /// <summary>
                /// ScheduleTDS3Json
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3 { get; set; }

                /// <summary>
                /// ScheduleTCSJson
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }

                /// <summary>
                /// VerificationJson
                /// </summary>
                public VerificationJson Verification { get; set; }

            }
    }
}
