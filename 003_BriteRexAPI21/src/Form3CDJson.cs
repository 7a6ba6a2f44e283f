/*
 * Defines plain data classes, nested inside Form3CDJson, whose public properties Newtonsoft.Json
 * writes to JSON objects and reads back; none of them holds logic beyond deciding which properties
 * to write. Output is trimmed in two ways. A public bool method named ShouldSerialize plus a
 * property name is called by Json.NET before that property is written, and here it drops strings
 * that are null or empty and numbers equal to zero. NullValueHandling.Ignore drops a property only
 * when it is null. Larger records hold smaller ones as properties or lists, such as address,
 * attachment and row types, so the serializer walks the graph from whatever root object a caller
 * passes. Under default serializer settings, a property with neither rule is always written, null
 * included.
 */
namespace BriteRex.API21 {
    using Newtonsoft.Json.Schema;
    using Newtonsoft.Json;
    using System.Collections.Generic;

    /// <summary>
    /// Holds no members of its own and only groups the record types, so outside code names them as
    /// Form3CDJson.TypeName. Several nested type names repeat at deeper levels. C# resolves a bare
    /// type name to the innermost declaration, so which copy a property uses depends on where that
    /// property is declared.
    /// </summary>
    public class Form3CDJson
    {
        /// <summary>
        /// Top-level copy of the disclosure row. Form3cdDisclValJson declares its own nested type
        /// with the same name and members, and its list binds to that nested copy, so edits here do
        /// not change what Form3cdDisclValJson writes. AccType and Icds are left out when null or
        /// empty. Disclosure has no rule and is always written, as null if unset.
        /// </summary>
        public class Form3cdDisclValPKJson
        {
            public string AccType { get; set; }

            /// <summary>
            /// Json.NET finds this method by name and calls it before writing AccType. It returns
            /// false for both null and "", so a row with AccType "" produces no AccType key. A
            /// single space is still written, because IsNullOrEmpty does not trim.
            /// </summary>
            public bool ShouldSerializeAccType() { if (string.IsNullOrEmpty(AccType)) return false; else return true; }

            public string Icds { get; set; }

            public bool ShouldSerializeIcds() { if (string.IsNullOrEmpty(Icds)) return false; else return true; }

            public string Disclosure { get; set; }
        }

        /// <summary>
        /// Single-value wrapper. The property repeats the class name without the Json suffix, so by
        /// default the JSON is an object with one key. Being a long with no ShouldSerialize method,
        /// the value is written even when it is 0. The sibling iC, iia, iv and v wrappers follow
        /// the same pattern.
        /// </summary>
        public class Form3cdAmtInadm40ASubClauseiibJson
        {

            public long Form3cdAmtInadm40ASubClauseiib { get; set; }
        }

        public class Form3cdAmtInadm40ASubClauseiCJson
        {

            public long Form3cdAmtInadm40ASubClauseiC { get; set; }
        }

        public class Form3cdAmtInadm40ASubClauseiiaJson
        {

            public long Form3cdAmtInadm40ASubClauseiia { get; set; }
        }

        /// <summary>
        /// Depositor row with exactly the same members and rules as Form3cdSec269TDtlsJson below.
        /// The two are separate types, so a change to one does not reach the other. Only
        /// DepositorPanNo can be omitted. Name, address and the long AmtDeposit are always written,
        /// the amount as 0 when unset.
        /// </summary>
        public class Form3cdSec269TNewDtlsJson
        {
            public string DepositorPanNo { get; set; }

            public bool ShouldSerializeDepositorPanNo() { if (string.IsNullOrEmpty(DepositorPanNo)) return false; else return true; }

            public string DepositorName { get; set; }

            public string DepositorAddress { get; set; }

            public long AmtDeposit { get; set; }
        }

        /// <summary>
        /// Same members and output rules as Form3cdSec269TNewDtlsJson. FormSection269TJson further
        /// down covers similar data but holds AmtDeposit as a string and adds AadhaarCardNo.
        /// </summary>
        public class Form3cdSec269TDtlsJson
        {
            public string DepositorPanNo { get; set; }

            public bool ShouldSerializeDepositorPanNo() { if (string.IsNullOrEmpty(DepositorPanNo)) return false; else return true; }

            public string DepositorName { get; set; }

            public string DepositorAddress { get; set; }

            public long AmtDeposit { get; set; }
        }

        /// <summary>
        /// Pair of an income description and a whole-number amount with no ShouldSerialize methods,
        /// so both keys always appear; the Ab class that follows has identical members.
        /// expendSec40ATypeJson later uses the same two names but types NatureAmount as a string
        /// that is dropped only when null.
        /// </summary>
        public class Form3cdSec29IncOtherSourcesBbJson
        {
            public string NatureOfIncome { get; set; }

            public long NatureAmount { get; set; }
        }

        public class Form3cdSec29IncOtherSourcesAbJson
        {
            public string NatureOfIncome { get; set; }

            public long NatureAmount { get; set; }
        }

        /// <summary>
        /// Only ParticularType can be omitted. The four long amounts are always written, zero
        /// included, so a row with only Amount1 = 500 still writes Amount2 through Amount4 as 0.
        /// Form3cdInadmTypeJson later keeps just ParticularType and Particulars.
        /// </summary>
        public class Form3cdInadmJson
        {
            public string ParticularType { get; set; }

            public bool ShouldSerializeParticularType() { if (string.IsNullOrEmpty(ParticularType)) return false; else return true; }

            public string Particulars { get; set; }

            public long Amount1 { get; set; }

            public long Amount2 { get; set; }

            public long Amount3 { get; set; }

            public long Amount4 { get; set; }
        }

        /// <summary>
        /// Every member of this row can be omitted. For example, ExpenditureType "X", Particulars
        /// "", Section null, Amount 0 and Details null produce an object with the single key
        /// ExpenditureType. Form3cdExpOthJson declares an identical nested copy, and its property
        /// uses that copy rather than this one.
        /// </summary>
        public class Form3cdExpOthPKJson
        {
            public string ExpenditureType { get; set; }

            public bool ShouldSerializeExpenditureType() { if (string.IsNullOrEmpty(ExpenditureType)) return false; else return true; }

            public string Particulars { get; set; }

            public bool ShouldSerializeParticulars() { if (string.IsNullOrEmpty(Particulars)) return false; else return true; }

            public string Section { get; set; }

            public bool ShouldSerializeSection() { if (string.IsNullOrEmpty(Section)) return false; else return true; }

            public long Amount { get; set; }

            /// <summary>
            /// The numeric test is != 0, so negative amounts such as -250 are still written and
            /// only an exact zero is dropped. On reading back, a missing Amount leaves the default
            /// 0, so numbers survive the round trip. An omitted string, however, comes back as null
            /// rather than "".
            /// </summary>
            public bool ShouldSerializeAmount() { if (Amount != 0) return true; else return false; }

            public string Details { get; set; }

            public bool ShouldSerializeDetails() { if (string.IsNullOrEmpty(Details)) return false; else return true; }
        }

        /// <summary>
        /// Payment row with the same members as PaymntSec40A_3AJson, nested in
        /// Form3cdIncomeUnderSec40A_3Json. The difference is that this one also drops PANOfPayee
        /// when it is null or empty, while the nested copy always writes it.
        /// </summary>
        public class ExpendSec40A_3Json
        {
            public string DateOfPayment { get; set; }

            public string NatureOfPayment { get; set; }

            public long AmtOfPayment { get; set; }

            public string NameOfPayee { get; set; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public string PANOfPayee { get; set; }

            public bool ShouldSerializePANOfPayee() { if (string.IsNullOrEmpty(PANOfPayee)) return false; else return true; }
        }

        public class Form3cdAmtInadm40ASubClauseivJson
        {

            public long Form3cdAmtInadm40ASubClauseiv { get; set; }
        }

        public class Form3cdAmtInadm40ASubClausevJson
        {

            public long Form3cdAmtInadm40ASubClausev { get; set; }
        }

        /// <summary>
        /// Payment row whose AddressDetails uses the shorter AddressDetailsJson shape, not
        /// AddressDetailJson. The property has no null rule, so under default settings an unset
        /// address is written as null rather than omitted. ParticularType, PANOfPayee and
        /// AadhaarCardNo drop out when null or empty. Date, amount and payee name are always
        /// written.
        /// </summary>
        public class Form3cdAmtInadm40ASubClauseiiiJson
        {
            public string ParticularType { get; set; }

            public bool ShouldSerializeParticularType() { if (string.IsNullOrEmpty(ParticularType)) return false; else return true; }

            public string DateOfPayment { get; set; }

            public long AmtOfPayment { get; set; }

            public string NameOfPayee { get; set; }

            public string PANOfPayee { get; set; }

            public bool ShouldSerializePANOfPayee() { if (string.IsNullOrEmpty(PANOfPayee)) return false; else return true; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public AddressDetailsJson AddressDetails { get; set; }
        }

        /// <summary>
        /// First of many wrappers whose only member is a CsvDtlsJson. They share one shape but are
        /// distinct types, so each is used on its own where its name is referenced. CsvDtls has no
        /// null rule, so an unset attachment holder is written as null under default settings.
        /// </summary>
        public class Form3cdEmpPfSuperannInfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        /// <summary>
        /// Fullest payment row in this group. ParticularType, NatureOfPayment, PANOfPayee,
        /// AadhaarCardNo and AmtTaxDeducted are optional. AmtTaxDeposited has no such method and is
        /// written even when 0, so a row with both tax amounts at 0 carries AmtTaxDeposited: 0 and
        /// no AmtTaxDeducted. Form3cdAmtInadm40ATypeJson later drops both amounts at zero.
        /// </summary>
        public class Form3cdAmtInadm40AJson
        {
            public string ParticularType { get; set; }

            public bool ShouldSerializeParticularType() { if (string.IsNullOrEmpty(ParticularType)) return false; else return true; }

            public string DateOfPayment { get; set; }

            public long AmtOfPayment { get; set; }

            public string NatureOfPayment { get; set; }

            public bool ShouldSerializeNatureOfPayment() { if (string.IsNullOrEmpty(NatureOfPayment)) return false; else return true; }

            public string NameOfPayee { get; set; }

            public string PANOfPayee { get; set; }

            public bool ShouldSerializePANOfPayee() { if (string.IsNullOrEmpty(PANOfPayee)) return false; else return true; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public AddressDetailsJson AddressDetails { get; set; }

            public long AmtTaxDeducted { get; set; }

            public bool ShouldSerializeAmtTaxDeducted() { if (AmtTaxDeducted != 0) return true; else return false; }

            public long AmtTaxDeposited { get; set; }
        }

        /// <summary>
        /// Attachment wrapper for this group. The numbered 1 to 6 wrappers below have the same
        /// single CsvDtls member and differ only in type name.
        /// </summary>
        public class Form3cdAmtInadm40AInfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        public class Form3cdAmtInadm40A1InfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        /// <summary>
        /// Differs from Form3cdAmtInadm40AInfoJson only by a lower-case j. C# names are
        /// case-sensitive, so this is a separate type with the same single member, and a reference
        /// to one does not accept an instance of the other.
        /// </summary>
        public class Form3cdAmtInadm40AInfojson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        public class Form3cdAmtInadm40A2InfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        public class Form3cdAmtInadm40A3InfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        public class Form3cdAmtInadm40A4InfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        public class Form3cdAmtInadm40A5InfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        public class Form3cdAmtInadm40A6InfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        /// <summary>
        /// Attachment wrappers for this group come with no suffix and with suffixes 1, 2 and 3.
        /// Like the 40A group, they share one CsvDtls member and differ only in type name.
        /// </summary>
        public class Form3cdUnpaidStrySec43bInfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        public class Form3cdUnpaidStrySec43b1InfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        public class Form3cdUnpaidStrySec43b2InfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        public class Form3cdUnpaidStrySec43b3InfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        public class Form3cdChapXVIIInfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        public class Form3cdTaxDedCollectInfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        public class Form3cdSec2011A206C7InfoJson
        {
            public CsvDtlsJson CsvDtls { get; set; }
        }

        /// <summary>
        /// Detail is always written, while AccType is dropped when null or empty. By contrast, the
        /// row type inside Form3cdChngMethAccValJson always writes its AccType.
        /// </summary>
        public class Form3cdChngMethAccDtlJson
        {
            public string Detail { get; set; }

            public string AccType { get; set; }

            public bool ShouldSerializeAccType() { if (string.IsNullOrEmpty(AccType)) return false; else return true; }
        }

        /// <summary>
        /// Full address shape, used by PartAJson, the book-list address row,
        /// Form3cdLandBuildPropertyJson and Form3cdSec69dJson. First line, city, state, country and
        /// pin code are always written. The second line and the locality and post-office fields,
        /// both code and name, are dropped when null or empty. AddressDetailsJson further down is a
        /// reduced shape with no locality or post-office fields.
        /// </summary>
        public class AddressDetailJson
        {
            public string AddrDetail1 { get; set; }

            public string AddrDetail2 { get; set; }

            public bool ShouldSerializeAddrDetail2() { if (string.IsNullOrEmpty(AddrDetail2)) return false; else return true; }

            public string CityOrTownOrDistrict { get; set; }

            public string LocalityOrArea { get; set; }

            public bool ShouldSerializeLocalityOrArea() { if (string.IsNullOrEmpty(LocalityOrArea)) return false; else return true; }

            public string LocalityOrAreaName { get; set; }

            public bool ShouldSerializeLocalityOrAreaName() { if (string.IsNullOrEmpty(LocalityOrAreaName)) return false; else return true; }

            public string PostOffice { get; set; }

            public bool ShouldSerializePostOffice() { if (string.IsNullOrEmpty(PostOffice)) return false; else return true; }

            public string PostOfficeName { get; set; }

            public bool ShouldSerializePostOfficeName() { if (string.IsNullOrEmpty(PostOfficeName)) return false; else return true; }

            public string StateCode { get; set; }

            public string CountryCode { get; set; }

            /// <summary>
            /// Held as a string, so leading zeros are kept. Nothing in this class checks that the
            /// value is numeric.
            /// </summary>
            public string PinCode { get; set; }
        }

        /// <summary>
        /// Two omission rules sit side by side here. FirstName and MiddleName disappear when null
        /// or empty. LastName has only NullValueHandling.Ignore, so LastName "" is still written as
        /// an empty string, while a null LastName is left out.
        /// </summary>
        public class AssesseeNameJson
        {
            public string FirstName { get; set; }

            public bool ShouldSerializeFirstName() { if (string.IsNullOrEmpty(FirstName)) return false; else return true; }

            public string MiddleName { get; set; }

            public bool ShouldSerializeMiddleName() { if (string.IsNullOrEmpty(MiddleName)) return false; else return true; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string LastName { get; set; }
        }

        /// <summary>
        /// Flattens a person's name and the full address fields into one object, alongside place,
        /// date, membership number and firm registration number. It does not reuse AssesseeNameJson
        /// or AddressDetailJson, so changes to those types are not reflected here. LastName, Place,
        /// Date and MembershipNo have no rule and are always written.
        /// </summary>
        public class OtherInformation1Json
        {
            public string FirstName { get; set; }

            public bool ShouldSerializeFirstName() { if (string.IsNullOrEmpty(FirstName)) return false; else return true; }

            public string MiddleName { get; set; }

            public bool ShouldSerializeMiddleName() { if (string.IsNullOrEmpty(MiddleName)) return false; else return true; }

            public string LastName { get; set; }

            public string AddrDetail1 { get; set; }

            public string AddrDetail2 { get; set; }

            public bool ShouldSerializeAddrDetail2() { if (string.IsNullOrEmpty(AddrDetail2)) return false; else return true; }

            public string CityOrTownOrDistrict { get; set; }

            public string LocalityOrArea { get; set; }

            public bool ShouldSerializeLocalityOrArea() { if (string.IsNullOrEmpty(LocalityOrArea)) return false; else return true; }

            public string LocalityOrAreaName { get; set; }

            public bool ShouldSerializeLocalityOrAreaName() { if (string.IsNullOrEmpty(LocalityOrAreaName)) return false; else return true; }

            public string PostOffice { get; set; }

            public bool ShouldSerializePostOffice() { if (string.IsNullOrEmpty(PostOffice)) return false; else return true; }

            public string PostOfficeName { get; set; }

            public bool ShouldSerializePostOfficeName() { if (string.IsNullOrEmpty(PostOfficeName)) return false; else return true; }

            public string StateCode { get; set; }

            public string CountryCode { get; set; }

            public string PinCode { get; set; }

            public string Place { get; set; }

            /// <summary>
            /// Dates throughout these types are plain strings. Nothing here parses or checks their
            /// format, so the caller's text is written exactly as given.
            /// </summary>
            public string Date { get; set; }

            public string MembershipNo { get; set; }

            public string FirmRegNum { get; set; }

            public bool ShouldSerializeFirmRegNum() { if (string.IsNullOrEmpty(FirmRegNum)) return false; else return true; }

        }

        /// <summary>
        /// Date is left out only when null, so an instance with Date unset serializes as an empty
        /// JSON object {}.
        /// </summary>
        public class OtherInformation2Json
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string Date { get; set; }
        }

        /// <summary>
        /// Name, Address, MembershipNo, Place and Date are skipped only when null. FirmRegNum uses
        /// a ShouldSerialize method instead and is also skipped when empty. So Name "" is written
        /// as an empty string, but FirmRegNum "" produces no key.
        /// </summary>
        public class OtherInformation3Json
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string Name { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string Address { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string MembershipNo { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string Place { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string Date { get; set; }

            public string FirmRegNum { get; set; }

            public bool ShouldSerializeFirmRegNum() { if (string.IsNullOrEmpty(FirmRegNum)) return false; else return true; }
        }

        /// <summary>
        /// All five properties use the null-only rule, so empty strings are still written. With
        /// every property null, the result is {}.
        /// </summary>
        public class OtherInformation4Json
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string Date { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string Place { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string OwnerType { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string Name { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string Address { get; set; }
        }

        /// <summary>
        /// Top part of the record. AssesseeName, AddressDetail, Form3cdIndirectTax and Clause are
        /// dropped when null, and AadhaarCardNo when null or empty. PAN, IndirectTaxFlag, the two
        /// period dates and AssessmentYear always appear. An empty list, unlike a null one, is
        /// written as [].
        /// </summary>
        public class PartAJson
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public AssesseeNameJson AssesseeName { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public AddressDetailJson AddressDetail { get; set; }

            public string PAN { get; set; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public string IndirectTaxFlag { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<Form3cdIndirectTaxJson> Form3cdIndirectTax { get; set; }

            /// <summary>
            /// An int with no rule, so an unset Status is written as 0.
            /// </summary>
            public int Status { get; set; }

            public string PartAStartDate { get; set; }

            public string PartAEndDate { get; set; }

            public string AssessmentYear { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<ClauseJson> Clause { get; set; }
            /// <summary>
            /// Each clause entry holds only ClauseNo as a string, written even when null. Entries
            /// are written in the order the caller placed them in the list.
            /// </summary>
            public class ClauseJson
            {
                public string ClauseNo { get; set; }
            }
        }

        /// <summary>
        /// IndirectTaxType is always written. StateCode, OtherIndirectTaxType and RegNo each drop
        /// out when null or empty, so a row can carry just a type.
        /// </summary>
        public class Form3cdIndirectTaxJson
        {
            public string IndirectTaxType { get; set; }

            public string StateCode { get; set; }

            public bool ShouldSerializeStateCode() { if (string.IsNullOrEmpty(StateCode)) return false; else return true; }

            public string OtherIndirectTaxType { get; set; }

            public bool ShouldSerializeOtherIndirectTaxType() { if (string.IsNullOrEmpty(OtherIndirectTaxType)) return false; else return true; }

            public string RegNo { get; set; }

            public bool ShouldSerializeRegNo() { if (string.IsNullOrEmpty(RegNo)) return false; else return true; }
        }

        /// <summary>
        /// Profit-share ratios are doubles tested with != 0, so 0.25 is written while 0.0 and -0.0
        /// are dropped. The string members, including Remarks, have no rule and always appear, null
        /// included.
        /// </summary>
        public class Form3cdChangeInPartnersJson
        {
            public string DateOfChange { get; set; }

            public string NameOfPartner { get; set; }

            public string TypeOfChange { get; set; }

            public double OldProfShareRatio { get; set; }

            public bool ShouldSerializeOldProfShareRatio() { if ((OldProfShareRatio) != 0) return true; else return false; }

            public double NewProfShareRatio { get; set; }

            public bool ShouldSerializeNewProfShareRatio() { if ((NewProfShareRatio) != 0) return true; else return false; }

            public string Remarks { get; set; }
        }

        /// <summary>
        /// Wraps a list of rows under Form3cdFirmAopDetailPK. The next two classes reuse that
        /// nested row type name with different members, and each list binds to the row type
        /// declared inside its own class.
        /// </summary>
        public class Form3cdFirmAopDetailNewJson
        {
            public List<Form3cdFirmAopDetailPKJson> Form3cdFirmAopDetailPK { get; set; }
            public class Form3cdFirmAopDetailPKJson
            {
                public string ChangeType { get; set; }

                public bool ShouldSerializeChangeType() { if (string.IsNullOrEmpty(ChangeType)) return false; else return true; }

                public string FirmAopDesc { get; set; }

                public bool ShouldSerializeFirmAopDesc() { if (string.IsNullOrEmpty(FirmAopDesc)) return false; else return true; }

                public double FirmAopPerc { get; set; }

                /// <summary>
                /// Because zero is dropped, a share of exactly 0 becomes indistinguishable from an
                /// unset share once written; both read back as 0.
                /// </summary>
                public bool ShouldSerializeFirmAopPerc() { if ((FirmAopPerc) != 0) return true; else return false; }
            }
        }

        /// <summary>
        /// Its row adds Sector and drops the percentage. All three strings can be omitted, so a row
        /// with nothing set serializes as {}.
        /// </summary>
        public class F3cdFirmAopDtlNatOfBusinessJson
        {
            public List<Form3cdFirmAopDetailPKJson> Form3cdFirmAopDetailPK { get; set; }
            public class Form3cdFirmAopDetailPKJson
            {
                public string ChangeType { get; set; }

                public bool ShouldSerializeChangeType() { if (string.IsNullOrEmpty(ChangeType)) return false; else return true; }

                public string Sector { get; set; }

                public bool ShouldSerializeSector() { if (string.IsNullOrEmpty(Sector)) return false; else return true; }

                public string FirmAopDesc { get; set; }

                public bool ShouldSerializeFirmAopDesc() { if (string.IsNullOrEmpty(FirmAopDesc)) return false; else return true; }
            }
        }

        /// <summary>
        /// Same as the previous type plus FirmAopBuss, and all four strings can be omitted. The
        /// list property itself has no null rule, so a null list is written as null under default
        /// settings.
        /// </summary>
        public class F3cdFirmAopDtlChangeInNatureJson
        {
            public List<Form3cdFirmAopDetailPKJson> Form3cdFirmAopDetailPK { get; set; }
            public class Form3cdFirmAopDetailPKJson
            {
                public string ChangeType { get; set; }

                public bool ShouldSerializeChangeType() { if (string.IsNullOrEmpty(ChangeType)) return false; else return true; }

                public string FirmAopBuss { get; set; }

                public bool ShouldSerializeFirmAopBuss() { if (string.IsNullOrEmpty(FirmAopBuss)) return false; else return true; }

                public string Sector { get; set; }

                public bool ShouldSerializeSector() { if (string.IsNullOrEmpty(Sector)) return false; else return true; }

                public string FirmAopDesc { get; set; }

                public bool ShouldSerializeFirmAopDesc() { if (string.IsNullOrEmpty(FirmAopDesc)) return false; else return true; }
            }
        }

        /// <summary>
        /// Holds a single row object, not a list, under Form3cdBooksOfAccLstPK.
        /// </summary>
        public class Form3cdBooksOfAccLstJson
        {
            public Form3cdBooksOfAccLstPKJson Form3cdBooksOfAccLstPK { get; set; }
            public class Form3cdBooksOfAccLstPKJson
            {
                public string BooksOfAccType { get; set; }

                public bool ShouldSerializeFirmBooksOfAccType() { if (string.IsNullOrEmpty(BooksOfAccType)) return false; else return true; }

                public string BooksDetail { get; set; }

                public bool ShouldSerializeFirmBooksDetail() { if (string.IsNullOrEmpty(BooksDetail)) return false; else return true; }
            }
        }

        /// <summary>
        /// Same single-row pattern, but the row also carries an AddressDetailJson that is dropped
        /// when null. Its nested row type is separate from the one in Form3cdBooksOfAccLstJson even
        /// though the name is the same.
        /// </summary>
        public class Form3cdBooksOfAccLstAddressJson
        {
            public Form3cdBooksOfAccLstPKJson Form3cdBooksOfAccLstPK { get; set; }
            public class Form3cdBooksOfAccLstPKJson
            {
                public string BooksOfAccType { get; set; }

                public string BooksDetail { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AddressDetailJson AddressDetail { get; set; }
            }
        }

        /// <summary>
        /// SectionNo and the long Amount always appear. OtherSection appears only when it has text.
        /// </summary>
        public class Form3cdProfGainsPresumJson
        {
            public string SectionNo { get; set; }

            public string OtherSection { get; set; }

            public bool ShouldSerializeOtherSection() { if (string.IsNullOrEmpty(OtherSection)) return false; else return true; }

            public long Amount { get; set; }
        }

        /// <summary>
        /// List of rows whose increase and decrease figures are always written as whole numbers.
        /// The row stores no net figure, and nothing here computes one.
        /// </summary>
        public class Form3cdChngMethAccValJson
        {
            public List<Form3cdChngMethAccValPKJson> Form3cdChngMethAccValPK { get; set; }
            public class Form3cdChngMethAccValPKJson
            {
                public string Particulars { get; set; }

                public string AccType { get; set; }

                public long IncreaseProfits { get; set; }

                public long DecreaseProfits { get; set; }
            }
        }

        /// <summary>
        /// Holds a list of per-row figures and a separate list of totals. NetEffect and the three
        /// totals are stored, not derived, because the class never adds up the rows. Whoever fills
        /// it must keep them consistent. For example, for rows with IncreaseProfits 300 and 200,
        /// TotalIncProfit is written as whatever was set, not 500.
        /// </summary>
        public class Form3cdChngMethAccValChangeJson
        {
            public List<Form3cdChngMethAccValChangePKJson> Form3cdChngMethAccValChangePK { get; set; }
            public class Form3cdChngMethAccValChangePKJson
            {
                public string AccType { get; set; }

                public string Icds { get; set; }

                public long IncreaseProfits { get; set; }

                public long DecreaseProfits { get; set; }

                public long NetEffect { get; set; }
            }

            public List<Form3cdChngMethAccValTotalJson> Form3cdChngMethAccValTotal { get; set; }
            public class Form3cdChngMethAccValTotalJson
            {
                public long TotalIncProfit { get; set; }

                public long TotalDecProfits { get; set; }

                public long TotalNetProfit { get; set; }
            }
        }

        /// <summary>
        /// The list uses the nested Form3cdDisclValPKJson declared just below, not the top-level
        /// type with the same name, because C# resolves the name from the innermost scope first.
        /// </summary>
        public class Form3cdDisclValJson
        {
            public List<Form3cdDisclValPKJson> Form3cdDisclValPK { get; set; }
            public class Form3cdDisclValPKJson
            {
                public string AccType { get; set; }

                public bool ShouldSerializeAccType() { if (string.IsNullOrEmpty(AccType)) return false; else return true; }

                public string Icds { get; set; }

                public bool ShouldSerializeIcds() { if (string.IsNullOrEmpty(Icds)) return false; else return true; }

                public string Disclosure { get; set; }
            }
        }

        /// <summary>
        /// ChangeType is always written, and DeviationDesc only when it has text.
        /// </summary>
        public class MethodValCSJson
        {
            public string ChangeType { get; set; }

            public string DeviationDesc { get; set; }

            public bool ShouldSerializeDeviationDesc() { if (string.IsNullOrEmpty(DeviationDesc)) return false; else return true; }
        }

        /// <summary>
        /// All four values are written unconditionally. Cost and converted amounts are longs, so
        /// they hold whole numbers only.
        /// </summary>
        public class Form3cdCapAsstSitJson
        {
            public string DescCapAsst { get; set; }

            public string DateOfAcq { get; set; }

            public long CostOfAcq { get; set; }

            public long AmtConvSit { get; set; }
        }

        /// <summary>
        /// Single-row wrapper. TypeOfAmt is a long, not a string, and is always written, while
        /// TableType is dropped when null or empty.
        /// </summary>
        public class Form3cdAmtNotCreditJson
        {
            public Form3cdAmtNotCreditPkJson Form3cdAmtNotCreditPk { get; set; }
            public class Form3cdAmtNotCreditPkJson
            {
                public string TableType { get; set; }

                public bool ShouldSerializeTableType() { if (string.IsNullOrEmpty(TableType)) return false; else return true; }

                public long TypeOfAmt { get; set; }

                public string Description { get; set; }
            }
        }

        /// <summary>
        /// Description and Amount always appear. DescriptionOthers is written only when it has
        /// text.
        /// </summary>
        public class Form3cdDrawbackRefundetcJson
        {
            public string Description { get; set; }

            public string DescriptionOthers { get; set; }

            public bool ShouldSerializeDescriptionOthers() { if (string.IsNullOrEmpty(DescriptionOthers)) return false; else return true; }

            public long Amount { get; set; }
        }

        /// <summary>
        /// The address property uses the full AddressDetailJson with no null rule of its own, so a
        /// null address is written as null under default settings. Valueadoptedassessed is the only
        /// member that can be omitted.
        /// </summary>
        public class Form3cdLandBuildPropertyJson
        {
            public string Details { get; set; }

            public AddressDetailJson AddressDetail { get; set; }

            public long ConsiderAmt { get; set; }

            public string Valueadoptedassessed { get; set; }

            public bool ShouldSerializeValueadoptedassessed() { if (string.IsNullOrEmpty(Valueadoptedassessed)) return false; else return true; }

            public long AssessedAmt { get; set; }
        }

        /// <summary>
        /// One depreciation block: opening value, rate, additions, deductions and totals. The two
        /// lists and their Info wrappers are dropped when null. Among the longs, only
        /// Intangibledjustmentwrittendown is skipped at zero, so every other figure is written even
        /// when 0. No arithmetic happens here, so TotalPurchase, DepAllowable and WrittenDownVal
        /// hold whatever the caller computed. Names with a lower-case first letter are written that
        /// way by default.
        /// </summary>
        public class Form3cdDeprAllwJson
        {
            public string methodOfDepreciation { get; set; }

            public long OpeningWDV { get; set; }

            public long adjustment { get; set; }

            public long adjustmentwrittendown { get; set; }

            public string DescBlockAssets { get; set; }

            /// <summary>
            /// Rate held as a double and written even when 0, unlike the ratio fields of
            /// Form3cdChangeInPartnersJson.
            /// </summary>
            public double RateOfDep { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<AdditionsJson> Additions { get; set; }
            /// <summary>
            /// Each addition row carries its own value, Modvat, exchange-rate change, subsidy and
            /// TotalPurchaseValue as separate fields. The row does not compute its total from the
            /// other values.
            /// </summary>
            public class AdditionsJson
            {
                public string PurchaseOrSaleDate { get; set; }

                public string DatePutToUse { get; set; }

                public long PurchaseOrSaleValue { get; set; }

                public long Modvat { get; set; }

                public long ExchangeRateChange { get; set; }

                public long subsidyGrant { get; set; }

                public long TotalPurchaseValue { get; set; }
            }

            /// <summary>
            /// Attachment form of the additions, through CsvDtlsJson. Additions and AdditionsInfo
            /// can both be set at once, because nothing here makes them exclusive.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public AdditionsInfoJson AdditionsInfo { get; set; }
            public class AdditionsInfoJson
            {
                public CsvDtlsJson CsvDtls { get; set; }
            }

            public long TotalPurchase { get; set; }

            /// <summary>
            /// The put-to-use pair and the Lessthan180 / morethan180 pair are independent longs.
            /// The class keeps no link between them or to TotalPurchase.
            /// </summary>
            public long Puttouseforlessthan180days { get; set; }

            public long Puttousefor180daysormore { get; set; }

            public long Lessthan180 { get; set; }

            public long morethan180 { get; set; }

            public long OtherAdjustmentsifAny { get; set; }

            public long Intangibledjustmentwrittendown { get; set; }

            public bool ShouldSerializeIntangibledjustmentwrittendown() { if (Intangibledjustmentwrittendown != 0) return true; else return false; }

            public long TotalModvat { get; set; }

            public long TotalChangeExchangeRate { get; set; }

            public long TotalSubsidyGrant { get; set; }

            public long TotalPurchaseValue { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public List<DeductionsJson> Deductions { get; set; }
            /// <summary>
            /// Deletioncheckbox is a string, not a bool, so whatever text the caller sets is
            /// written verbatim, null included.
            /// </summary>
            public class DeductionsJson
            {
                public string PurchaseOrSaleDate { get; set; }

                public long PurchaseOrSaleValue { get; set; }

                public string Deletioncheckbox { get; set; }
            }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public DeductionsInfoJson DeductionsInfo { get; set; }
            public class DeductionsInfoJson
            {
                public CsvDtlsJson CsvDtls { get; set; }
            }

            public long TotalDeduction { get; set; }

            public long DepAllowable { get; set; }

            public long WrittenDownVal { get; set; }
        }

        /// <summary>
        /// Only Admissible is dropped at zero. With Total 1000, Allowable 0 and Admissible 0, Total
        /// and Allowable are written and Admissible is not. Section and Others always appear.
        /// </summary>
        public class Form3cdDebitPlTotAllwJson
        {
            public string Section { get; set; }

            public long Total { get; set; }

            public long Allowable { get; set; }

            public long Admissible { get; set; }

            public bool ShouldSerializeAdmissible() { if (Admissible != 0) return true; else return false; }

            public string Others { get; set; }
        }

        public class Form3cdEmpBonusCommJson
        {
            public string DetailsUs36 { get; set; }

            public long Amount { get; set; }
        }

        /// <summary>
        /// Due and actual amounts and dates sit side by side, and only ActualDate can be left out.
        /// A row written with ActualAmount 0 and no ActualDate still shows ActualAmount: 0.
        /// </summary>
        public class Form3cdEmpPfSuperannJson
        {
            public string NatureOfFund { get; set; }

            public long Amount { get; set; }

            public string DueDate { get; set; }

            public long ActualAmount { get; set; }

            public string ActualDate { get; set; }

            public bool ShouldSerializeActualDate() { if (string.IsNullOrEmpty(ActualDate)) return false; else return true; }
        }

        /// <summary>
        /// ParticularType drops out when null or empty. Particulars and the long Amount are always
        /// written.
        /// </summary>
        public class Form3cdDebPLExpnditureJson
        {
            public string ParticularType { get; set; }

            public bool ShouldSerializeParticularType() { if (string.IsNullOrEmpty(ParticularType)) return false; else return true; }

            public string Particulars { get; set; }

            public long Amount { get; set; }
        }

        /// <summary>
        /// Debited, admissible and inadmissible amounts are independent fields, all always written.
        /// The class does not check that the admissible and inadmissible amounts add up to
        /// AmountDebitPl.
        /// </summary>
        public class Form3cdAmtInadm40AAmtDebitJson
        {
            public string Particulars { get; set; }

            public string Section { get; set; }

            public long AmountDebitPl { get; set; }

            public long AmountAdmisible { get; set; }

            public long AmountInAdmisible { get; set; }

            public string Remarks { get; set; }
        }

        /// <summary>
        /// Holds a single nested payment row. Unlike ExpendSec40A_3Json, PANOfPayee here has no
        /// ShouldSerialize method and is written even when empty, while AadhaarCardNo is still
        /// dropped when null or empty.
        /// </summary>
        public class Form3cdIncomeUnderSec40A_3Json
        {
            public PaymntSec40A_3AJson PaymntSec40A_3A { get; set; }
            public class PaymntSec40A_3AJson
            {
                public string DateOfPayment { get; set; }

                public string NatureOfPayment { get; set; }

                public long AmtOfPayment { get; set; }

                public string NameOfPayee { get; set; }

                public string AadhaarCardNo { get; set; }

                public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

                public string PANOfPayee { get; set; }
            }
        }

        /// <summary>
        /// Wraps one row of its own nested Form3cdExpOthPKJson, which matches the top-level type of
        /// that name member for member. The property binds to this nested copy.
        /// </summary>
        public class Form3cdExpOthJson
        {
            public Form3cdExpOthPKJson Form3cdExpOthPK { get; set; }
            public class Form3cdExpOthPKJson
            {
                public string ExpenditureType { get; set; }

                public bool ShouldSerializeExpenditureType() { if (string.IsNullOrEmpty(ExpenditureType)) return false; else return true; }

                public string Particulars { get; set; }

                public bool ShouldSerializeParticulars() { if (string.IsNullOrEmpty(Particulars)) return false; else return true; }

                public string Section { get; set; }

                public bool ShouldSerializeSection() { if (string.IsNullOrEmpty(Section)) return false; else return true; }

                public long Amount { get; set; }

                public bool ShouldSerializeAmount() { if (Amount != 0) return true; else return false; }

                public string Details { get; set; }

                public bool ShouldSerializeDetails() { if (string.IsNullOrEmpty(Details)) return false; else return true; }
            }
        }

        /// <summary>
        /// LiabilityType can be omitted. Section, Description and Amount are always written.
        /// </summary>
        public class Form3cdUnpaidStrySec43bJson
        {
            public string LiabilityType { get; set; }

            public bool ShouldSerializeLiabilityType() { if (string.IsNullOrEmpty(LiabilityType)) return false; else return true; }

            public string Section { get; set; }

            public string Description { get; set; }

            public long Amount { get; set; }
        }

        /// <summary>
        /// All four members are strings that drop out when null or empty, so an instance with
        /// nothing set serializes as {}.
        /// </summary>
        public class Form3cdProviChapterXVIIBJson
        {
            public string Taxdeductible { get; set; }

            public bool ShouldSerializeTaxdeductible() { if (string.IsNullOrEmpty(Taxdeductible)) return false; else return true; }

            public string Shortfalldeduction { get; set; }

            public bool ShouldSerializeShortfalldeduction() { if (string.IsNullOrEmpty(Shortfalldeduction)) return false; else return true; }

            public string Taxdeductedbutnotcredit { get; set; }

            public bool ShouldSerializeTaxdeductedbutnotcredit() { if (string.IsNullOrEmpty(Taxdeductedbutnotcredit)) return false; else return true; }

            public string Taxdeductedlate { get; set; }

            public bool ShouldSerializeTaxdeductedlate() { if (string.IsNullOrEmpty(Taxdeductedlate)) return false; else return true; }
        }

        /// <summary>
        /// The PAN, Aadhaar and CIN identifiers can be omitted, while names and the three long
        /// figures always appear. Form3cdSec562viibJson below is the same without the company name
        /// and CIN.
        /// </summary>
        public class Form3cdSec562viiaJson
        {
            public string NameOfPerson { get; set; }

            public string PANOfPerson { get; set; }

            public bool ShouldSerializePANOfPerson() { if (string.IsNullOrEmpty(PANOfPerson)) return false; else return true; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public string NameOfCompany { get; set; }

            public string CINissuedByMCA { get; set; }

            public bool ShouldSerializeCINissuedByMCA() { if (string.IsNullOrEmpty(CINissuedByMCA)) return false; else return true; }

            public long NoOfShares { get; set; }

            public long AmountConsideration { get; set; }

            public long FairMarketShares { get; set; }
        }

        public class Form3cdSec562viibJson
        {
            public string NameOfPerson { get; set; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public string PANOfPerson { get; set; }

            public bool ShouldSerializePANOfPerson() { if (string.IsNullOrEmpty(PANOfPerson)) return false; else return true; }

            public long NoOfShares { get; set; }

            public long AmountConsideration { get; set; }

            public long FairMarketShares { get; set; }
        }

        /// <summary>
        /// Both dates can be omitted, so a loan not yet repaid can leave out DateOfRepayment while
        /// AmountRepaid is still written as 0. The address property has no null rule.
        /// </summary>
        public class Form3cdSec69dJson
        {
            public string NameOfPerson { get; set; }

            public string PANOfPerson { get; set; }

            public bool ShouldSerializePANOfPerson() { if (string.IsNullOrEmpty(PANOfPerson)) return false; else return true; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public AddressDetailJson AddressDetail { get; set; }

            public long AmountBarrowed { get; set; }

            public string DateOfBarrow { get; set; }

            public bool ShouldSerializeDateOfBarrow() { if (string.IsNullOrEmpty(DateOfBarrow)) return false; else return true; }

            public long AmountDueIntrst { get; set; }

            public long AmountRepaid { get; set; }

            public string DateOfRepayment { get; set; }

            public bool ShouldSerializeDateOfRepayment() { if (string.IsNullOrEmpty(DateOfRepayment)) return false; else return true; }
        }

        /// <summary>
        /// PrimaryAdjAmt is a long and always written, while ExcessRepatriatedAmt and
        /// ImputedRepatriatedAmt are strings, and only the second of them can be omitted.
        /// ImputedInterestIncome drops out at zero, and ExpectedDate when null or empty.
        /// </summary>
        public class Form3cdSec92CEJson
        {
            public string UnderSec92CE { get; set; }

            public long PrimaryAdjAmt { get; set; }

            public string ExcessRepatriatedAmt { get; set; }

            public string ImputedRepatriatedAmt { get; set; }

            public bool ShouldSerializeImputedRepatriatedAmt() { if (string.IsNullOrEmpty(ImputedRepatriatedAmt)) return false; else return true; }

            public long ImputedInterestIncome { get; set; }

            public bool ShouldSerializeImputedInterestIncome() { if (ImputedInterestIncome != 0) return true; else return false; }

            public string ExpectedDate { get; set; }
            public bool ShouldSerializeExpectedDate() { if (string.IsNullOrEmpty(ExpectedDate)) return false; else return true; }
        }

        /// <summary>
        /// Every member can be omitted: the longs at zero and the year strings when null or empty.
        /// Amt30PerEBITDA is stored, not computed from EBITDAAmt. With EBITDAAmt 1000 the class
        /// still writes whatever Amt30PerEBITDA holds, and nothing at all if that is 0.
        /// </summary>
        public class Form3cdIncurredExpenditureJson
        {
            public long NatureIncurredAmt { get; set; }

            public bool ShouldSerializeNatureIncurredAmt() { if (NatureIncurredAmt != 0) return true; else return false; }

            public long EBITDAAmt { get; set; }

            public bool ShouldSerializeEBITDAAmt() { if (EBITDAAmt != 0) return true; else return false; }

            public long Amt30PerEBITDA { get; set; }

            public bool ShouldSerializeAmt30PerEBITDA() { if (Amt30PerEBITDA != 0) return true; else return false; }

            public string Sec94BAssmntYearBfwd { get; set; }

            public bool ShouldSerializeSec94BAssmntYearBfwd() { if (string.IsNullOrEmpty(Sec94BAssmntYearBfwd)) return false; else return true; }

            public long Sec94BAmtBFwd { get; set; }

            public bool ShouldSerializeSec94BAmtBFwd() { if (Sec94BAmtBFwd != 0) return true; else return false; }

            public string Sec94BAssmntYearCfwd { get; set; }

            public bool ShouldSerializeSec94BAssmntYearCfwd() { if (string.IsNullOrEmpty(Sec94BAssmntYearCfwd)) return false; else return true; }

            public long Sec94BAmtCFwd { get; set; }

            public bool ShouldSerializeSec94BAmtCFwd() { if (Sec94BAmtCFwd != 0) return true; else return false; }
        }

        /// <summary>
        /// NatureImpermissible and the long InterestExp94BAmt are always written. Others appears
        /// only when it has text.
        /// </summary>
        public class Form3cdImpermissibleSec96Json
        {
            public string NatureImpermissible { get; set; }

            public long InterestExp94BAmt { get; set; }

            public string Others { get; set; }

            public bool ShouldSerializeOthers() { if (string.IsNullOrEmpty(Others)) return false; else return true; }
        }

        /// <summary>
        /// Payer-side receipt row with no nature or date field. The ba variant further down adds
        /// NatureOfTransaction and ReceiptDate. PAN and Aadhaar can be omitted in both.
        /// </summary>
        public class Form3cdSec269ST31bbJson
        {
            public string NameOfPayer { get; set; }

            public string AddressOfPayer { get; set; }

            public string PANOfPayer { get; set; }

            public bool ShouldSerializePANOfPayer() { if (string.IsNullOrEmpty(PANOfPayer)) return false; else return true; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public long ReceiptAmount { get; set; }
        }

        /// <summary>
        /// Payee-side payment row that carries a nature and a date. The bd variant further down
        /// leaves out both and keeps only the amount.
        /// </summary>
        public class Form3cdSec269ST31bcJson
        {
            public string NameOfPayee { get; set; }

            public string AddressOfPayee { get; set; }

            public string PANOfPayee { get; set; }

            public bool ShouldSerializePANOfPayee() { if (string.IsNullOrEmpty(PANOfPayee)) return false; else return true; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public string NatureOfTransaction { get; set; }

            public long PaymentAmount { get; set; }

            public string PaymentDate { get; set; }
        }

        /// <summary>
        /// Only allnotSection115baa is dropped at zero. The other amounts, including amtAdjusted,
        /// are always written, as are the year, nature, order and remark strings.
        /// </summary>
        public class Form3cdBflDaJson
        {
            public long allnotSection115baa { get; set; }

            public bool ShouldSerializeallnotSection115baa() { if (allnotSection115baa != 0) return true; else return false; }

            public long amtAdjusted { get; set; }

            public long AmtAssessed { get; set; }

            public long AmtReturned { get; set; }

            public string AssessmentYear { get; set; }

            public string NatureOfLossAllw { get; set; }

            public string OrderNo { get; set; }

            public string DateOfOrder { get; set; }

            public string Remarks { get; set; }
        }

        /// <summary>
        /// The flag string is always written, and the detail amount is dropped at zero. The 73A and
        /// deemed-business types below follow the same flag-plus-amount pattern.
        /// </summary>
        public class Form3cdSpecloss73Json
        {
            public string Form3cdSpec73Flag { get; set; }

            public long Form3cdSpec73Detail { get; set; }

            public bool ShouldSerializeForm3cdSpec73Detail() { if (Form3cdSpec73Detail != 0) return true; else return false; }
        }

        public class Form3cdSpec73AJson
        {
            public string Form3cdSpec73AFlag { get; set; }

            public long Form3cdSpec73ADetail { get; set; }

            public bool ShouldSerializeForm3cdSpec73ADetail() { if (Form3cdSpec73ADetail != 0) return true; else return false; }
        }

        public class Form3cdSpecdeemdBus73Json
        {
            public string Form3cdSpecdeemdBusFlag { get; set; }

            public long Form3cdSpecdeemdBusDetail { get; set; }

            public bool ShouldSerializeForm3cdSpecdeemdBusDetail() { if (Form3cdSpecdeemdBusDetail != 0) return true; else return false; }
        }

        public class Form3cdChapVIaChapIIIJson
        {
            public string Section { get; set; }

            public long Amt { get; set; }
        }

        /// <summary>
        /// Ten members with no ShouldSerialize methods, so every amount appears even when 0. The
        /// class does not relate the specified-rate, lower-rate and not-deposited figures to each
        /// other.
        /// </summary>
        public class Form3cdChapXVIIJson
        {
            public string TAN { get; set; }

            public string Sec { get; set; }

            public string NatureOfPaymnt { get; set; }

            public long AmtOfNatureSpec { get; set; }

            public long TotTaxDedCollectd { get; set; }

            public long TotTaxSpecRate { get; set; }

            public long AmtTaxSpecRate { get; set; }

            public long TotLessThanSpecRate { get; set; }

            public long AmtTaxDedOrCollect { get; set; }

            public long AmtNotDepToGovt { get; set; }
        }

        /// <summary>
        /// TAN, TypeOfForm and TransactionsFlag always appear. The due date, furnish date and
        /// transaction list drop out when null or empty.
        /// </summary>
        public class Form3cdTaxDedCollectJson
        {
            public string TAN { get; set; }

            public string TypeOfForm { get; set; }

            public string DueDateOfFurnish { get; set; }

            public bool ShouldSerializeDueDateOfFurnish() { if (string.IsNullOrEmpty(DueDateOfFurnish)) return false; else return true; }

            public string DateOfFurnish { get; set; }

            public bool ShouldSerializeDateOfFurnish() { if (string.IsNullOrEmpty(DateOfFurnish)) return false; else return true; }

            public string TransactionsFlag { get; set; }

            public string ListDetailsTransactions { get; set; }

            public bool ShouldSerializeListDetailsTransactions() { if (string.IsNullOrEmpty(ListDetailsTransactions)) return false; else return true; }
        }

        /// <summary>
        /// TAN and both amounts are always written. DueDate is dropped when null or empty.
        /// </summary>
        public class Form3cdSec2011A206C7Json
        {
            public string TAN { get; set; }

            public long AmtOfIntrest { get; set; }

            public long AmtPaid { get; set; }

            public string DueDate { get; set; }

            public bool ShouldSerializeDueDate() { if (string.IsNullOrEmpty(DueDate)) return false; else return true; }
        }

        /// <summary>
        /// Quantity row for one item. ConcernType sits in a nested single-row object and is always
        /// written inside it. Every long from OpeningStock to PercentageYield is dropped at zero,
        /// so a row with only OpeningStock 100 and ClosingStock 100 writes those two and omits the
        /// rest. PercentageYield is a long, so it cannot hold fractions.
        /// </summary>
        public class Form3cdTradeRawProdDetJson
        {
            public Form3cdTradeRawProdDetPKJson Form3cdTradeRawProdDetPK { get; set; }
            public class Form3cdTradeRawProdDetPKJson
            {
                public string ConcernType { get; set; }
            }

            public string ItemName { get; set; }

            public string Unit { get; set; }

            public long OpeningStock { get; set; }

            public bool ShouldSerializeOpeningStock() { if (OpeningStock != 0) return true; else return false; }

            public long PurchasePy { get; set; }

            public bool ShouldSerializePurchasePy() { if (PurchasePy != 0) return true; else return false; }

            public long SalesDurPy { get; set; }

            public bool ShouldSerializeSalesDurPy() { if (SalesDurPy != 0) return true; else return false; }

            public long ClosingStock { get; set; }

            public bool ShouldSerializeClosingStock() { if (ClosingStock != 0) return true; else return false; }

            public long ShortageExcess { get; set; }

            public bool ShouldSerializeShortageExcess() { if (ShortageExcess != 0) return true; else return false; }

            public long ConsumptionManufacPy { get; set; }

            public bool ShouldSerializeConsumptionManufacPy() { if (ConsumptionManufacPy != 0) return true; else return false; }

            public long FinishedProdYield { get; set; }

            public bool ShouldSerializeFinishedProdYield() { if (FinishedProdYield != 0) return true; else return false; }

            public long PercentageYield { get; set; }

            public bool ShouldSerializePercentageYield() { if (PercentageYield != 0) return true; else return false; }
        }

        /// <summary>
        /// The total and the two reduction amounts and TotalTaxPaid are always written.
        /// DateOfPayment is dropped when empty and Amount when zero.
        /// </summary>
        public class Form3cdDistribtedProf115OJson
        {
            public long TotAmtsDistProf { get; set; }

            public long AmountRed115O1Ai { get; set; }

            public long AmountRed115O1Aii { get; set; }

            public long TotalTaxPaid { get; set; }

            public string DateOfPayment { get; set; }

            public bool ShouldSerializeDateOfPayment() { if (string.IsNullOrEmpty(DateOfPayment)) return false; else return true; }

            public long Amount { get; set; }

            public bool ShouldSerializeAmount() { if (Amount != 0) return true; else return false; }
        }

        public class Form3cdNatureOfDividendJson
        {
            public long AmountRecieved { get; set; }

            public string ReceiptDate { get; set; }
        }

        /// <summary>
        /// Two independent long amounts, both always written.
        /// </summary>
        public class Form3cd36BRecievedAmtJson
        {
            public long AmountRecieved1 { get; set; }

            public long AmountRecieved2 { get; set; }
        }

        /// <summary>
        /// Holds two yearly shapes. Ratios are doubles and their numerator and denominator parts
        /// are longs, all always written. Nothing divides the parts here: with GrosProfNumertr 200
        /// and GrosProfDmntr 1000, GrossprofitTurnover is still whatever the caller stored.
        /// </summary>
        public class Form3cdAccountingRatioCalculationsJson
        {
            public PrevYrProfTurnOvrJson PrevYrProfTurnOvr { get; set; }
            public class PrevYrProfTurnOvrJson
            {
                public long TotalTurnover { get; set; }

                public double GrossprofitTurnover { get; set; }

                public double NetprofitTurnover1 { get; set; }

                public double StockInTrade { get; set; }

                public double MaterialconsumedFinishedgoods { get; set; }

                public long GrosProfNumertr { get; set; }

                public long GrosProfDmntr { get; set; }

                public long NetProfNumertr { get; set; }

                public long NetProfDmntr { get; set; }

                public long StockTradeNmrtr { get; set; }

                public long StockTradeDmntr { get; set; }

                public long MaterialNumrtr { get; set; }

                public long MaterialDmntr { get; set; }
            }

            /// <summary>
            /// Duplicate of PrevYrProfTurnOvrJson declared as a separate type. A field added to one
            /// must be added to the other by hand for the two years to match.
            /// </summary>
            public PrecPrevYrProfTurnOvrJson PrecPrevYrProfTurnOvr { get; set; }
            public class PrecPrevYrProfTurnOvrJson
            {
                public long TotalTurnover { get; set; }

                public double GrossprofitTurnover { get; set; }

                public double NetprofitTurnover1 { get; set; }

                public double StockInTrade { get; set; }

                public double MaterialconsumedFinishedgoods { get; set; }

                public long GrosProfNumertr { get; set; }

                public long GrosProfDmntr { get; set; }

                public long NetProfNumertr { get; set; }

                public long NetProfDmntr { get; set; }

                public long StockTradeNmrtr { get; set; }

                public long StockTradeDmntr { get; set; }

                public long MaterialNumrtr { get; set; }

                public long MaterialDmntr { get; set; }
            }
        }

        /// <summary>
        /// Flag values held as strings. ChngMethodOfAcc, ChngShareSec79, FurnishStatement and
        /// SubSec2Sec286 are always written, and the two income-clause flags are dropped only when
        /// null. Every other flag is dropped when null or empty, so an instance with only those
        /// four set writes just those four plus nothing else.
        /// </summary>
        public class Form3cdFlagsJson
        {
            public string ChngMethodOfAcc { get; set; }

            public string ChngShareSec79 { get; set; }

            public string ChangeInPartner { get; set; }

            public bool ShouldSerializeChangeInPartner() { if (string.IsNullOrEmpty(ChangeInPartner)) return false; else return true; }

            public string ChangeNaturBuisnes { get; set; }

            public bool ShouldSerializeChangeNaturBuisnes() { if (string.IsNullOrEmpty(ChangeNaturBuisnes)) return false; else return true; }

            public string BookOfAcnt { get; set; }

            public bool ShouldSerializeBookOfAcnt() { if (string.IsNullOrEmpty(BookOfAcnt)) return false; else return true; }

            public string PrftLoassAcnt { get; set; }

            public bool ShouldSerializePrftLoassAcnt() { if (string.IsNullOrEmpty(PrftLoassAcnt)) return false; else return true; }

            public string Sec145 { get; set; }

            public bool ShouldSerializeSec145() { if (string.IsNullOrEmpty(Sec145)) return false; else return true; }

            public string Sec145A { get; set; }

            public bool ShouldSerializeSec145A() { if (string.IsNullOrEmpty(Sec145A)) return false; else return true; }

            public string Sec40A3 { get; set; }

            public bool ShouldSerializeSec40A3() { if (string.IsNullOrEmpty(Sec40A3)) return false; else return true; }

            public string Sec40A3A { get; set; }

            public bool ShouldSerializeSec40A3A() { if (string.IsNullOrEmpty(Sec40A3A)) return false; else return true; }

            public string SalesTax { get; set; }

            public bool ShouldSerializeSalesTax() { if (string.IsNullOrEmpty(SalesTax)) return false; else return true; }

            public string VATAcnt { get; set; }

            public bool ShouldSerializeVATAcnt() { if (string.IsNullOrEmpty(VATAcnt)) return false; else return true; }

            public string VATPY { get; set; }

            public bool ShouldSerializeVATPY() { if (string.IsNullOrEmpty(VATPY)) return false; else return true; }

            public string Section69D { get; set; }

            public bool ShouldSerializeSection69D() { if (string.IsNullOrEmpty(Section69D)) return false; else return true; }

            public string SectionDed { get; set; }

            public bool ShouldSerializeSectionDed() { if (string.IsNullOrEmpty(SectionDed)) return false; else return true; }

            public string ChapXVIIFlag { get; set; }

            public bool ShouldSerializeChapXVIIFlag() { if (string.IsNullOrEmpty(ChapXVIIFlag)) return false; else return true; }

            public string TaxPrescTime { get; set; }

            public bool ShouldSerializeTaxPrescTime() { if (string.IsNullOrEmpty(TaxPrescTime)) return false; else return true; }

            public string Sec201_1A_206_C7 { get; set; }

            public bool ShouldSerializeSec201_1A_206_C7() { if (string.IsNullOrEmpty(Sec201_1A_206_C7)) return false; else return true; }

            public string SharesOfMem { get; set; }

            public bool ShouldSerializeSharesOfMem() { if (string.IsNullOrEmpty(SharesOfMem)) return false; else return true; }

            public string Form3cdSec562viiaFlag { get; set; }

            public bool ShouldSerializeForm3cdSec562viiaFlag() { if (string.IsNullOrEmpty(Form3cdSec562viiaFlag)) return false; else return true; }

            public string Form3cdSec562viibFlag { get; set; }

            public bool ShouldSerializeForm3cdSec562viibFlag() { if (string.IsNullOrEmpty(Form3cdSec562viibFlag)) return false; else return true; }

            /// <summary>
            /// These two use the null-only rule, unlike the neighbouring flags, so setting them to
            /// "" writes an empty string instead of omitting the key.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string IncomeCluaseixofsubsection2 { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string IncomeCluasexofsubsection2 { get; set; }

            public string TransferPriceSection92CE { get; set; }

            public bool ShouldSerializeTransferPriceSection92CE() { if (string.IsNullOrEmpty(TransferPriceSection92CE)) return false; else return true; }

            public string IncurredExpenditure { get; set; }

            public bool ShouldSerializeIncurredExpenditure() { if (string.IsNullOrEmpty(IncurredExpenditure)) return false; else return true; }

            public string ImpermissibleSec96 { get; set; }

            public bool ShouldSerializeImpermissibleSec96() { if (string.IsNullOrEmpty(ImpermissibleSec96)) return false; else return true; }

            public string Section36BFlag { get; set; }

            public bool ShouldSerializeSection36BFlag() { if (string.IsNullOrEmpty(Section36BFlag)) return false; else return true; }

            public string SubClauseeofClause22 { get; set; }

            public bool ShouldSerializeSubClauseeofClause22() { if (string.IsNullOrEmpty(SubClauseeofClause22)) return false; else return true; }

            public string FurnishStatement { get; set; }

            public string SubSec2Sec286 { get; set; }
        }

        /// <summary>
        /// DueDateOfFurnish has no rule here and is always written, whereas the property of the
        /// same name in Form3cdTaxDedCollectJson can be omitted. DateOfFurnish and
        /// ListOrTransactions can be omitted.
        /// </summary>
        public class Form3cdFurnishStatemntJson
        {
            public string EntityIdNumber { get; set; }

            public string FormType { get; set; }

            public string DueDateOfFurnish { get; set; }

            public string DateOfFurnish { get; set; }

            public bool ShouldSerializeDateOfFurnish() { if (string.IsNullOrEmpty(DateOfFurnish)) return false; else return true; }

            public string UnderSubSec286 { get; set; }

            public string ListOrTransactions { get; set; }

            public bool ShouldSerializeListOrTransactions() { if (string.IsNullOrEmpty(ListOrTransactions)) return false; else return true; }
        }

        /// <summary>
        /// Every member can be omitted: strings when null or empty, and the two tax amounts when 0.
        /// An instance with nothing set serializes as {}.
        /// </summary>
        public class Form3cdFurnishAltReportSec286Json
        {
            public string FurnishAltReport { get; set; }

            public bool ShouldSerializeFurnishAltReport() { if (string.IsNullOrEmpty(FurnishAltReport)) return false; else return true; }

            public string NameOfParEntity { get; set; }

            public bool ShouldSerializeNameOfParEntity() { if (string.IsNullOrEmpty(NameOfParEntity)) return false; else return true; }

            public string NameOfAltEntity { get; set; }

            public bool ShouldSerializeNameOfAltEntity() { if (string.IsNullOrEmpty(NameOfAltEntity)) return false; else return true; }

            public string DateOfFurnish { get; set; }

            public bool ShouldSerializeDateOfFurnish() { if (string.IsNullOrEmpty(DateOfFurnish)) return false; else return true; }

            public string point1 { get; set; }

            public bool ShouldSerializepoint1() { if (string.IsNullOrEmpty(point1)) return false; else return true; }

            public string pointA { get; set; }

            public bool ShouldSerializepointA() { if (string.IsNullOrEmpty(pointA)) return false; else return true; }

            public string point3 { get; set; }

            public bool ShouldSerializepoint3() { if (string.IsNullOrEmpty(point3)) return false; else return true; }

            public long AmtTaxDeducted { get; set; }

            public bool ShouldSerializeAmtTaxDeducted() { if (AmtTaxDeducted != 0) return true; else return false; }

            public long AmtTaxDeposited { get; set; }

            public bool ShouldSerializeAmtTaxDeposited() { if (AmtTaxDeposited != 0) return true; else return false; }
        }

        /// <summary>
        /// Like Form3cdAmtInadm40AJson, but both tax amounts drop out at zero, and DateOfPayment,
        /// NameOfPayee and AddressDetails use the null-only rule. ParticularType and
        /// NatureOfPayment have no rule here and are always written.
        /// </summary>
        public class Form3cdAmtInadm40ATypeJson
        {
            public string ParticularType { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string DateOfPayment { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public long AmtOfPayment { get; set; }

            public string NatureOfPayment { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string NameOfPayee { get; set; }

            public string PANOfPayee { get; set; }

            public bool ShouldSerializePANOfPayee() { if (string.IsNullOrEmpty(PANOfPayee)) return false; else return true; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public AddressDetailsJson AddressDetails { get; set; }

            public long AmtTaxDeducted { get; set; }

            public bool ShouldSerializeAmtTaxDeducted() { if (AmtTaxDeducted != 0) return true; else return false; }

            public long AmtTaxDeposited { get; set; }

            public bool ShouldSerializeAmtTaxDeposited() { if (AmtTaxDeposited != 0) return true; else return false; }
        }

        /// <summary>
        /// Six longs, always written. The class does not check that the parts add up to TotAmtExp.
        /// </summary>
        public class Form3cdBreakUpGSTJson
        {
            public long TotAmtExp { get; set; }

            public long GoodOrSerGST { get; set; }

            public long CompSchme { get; set; }

            public long OthRegEntities { get; set; }

            public long RegEntities { get; set; }

            public long ExpNonRegGST { get; set; }
        }

        public class Form3CDNatureOfBusJson
        {
            public string BusCode { get; set; }

            public bool ShouldSerializeBusCode() { if (string.IsNullOrEmpty(BusCode)) return false; else return true; }
        }

        /// <summary>
        /// Reduced address with no locality or post-office fields, used by the payment rows above.
        /// ShouldSerializeAddrDetail2 is declared before the property, but Json.NET pairs the
        /// method with AddrDetail2 by name, so the placement does not matter.
        /// </summary>
        public class AddressDetailsJson
        {
            public string AddrDetail1 { get; set; }

            public bool ShouldSerializeAddrDetail2() { if (string.IsNullOrEmpty(AddrDetail2)) return false; else return true; }

            public string AddrDetail2 { get; set; }

            public string CityOrTownOrDistrict { get; set; }

            public string StateCode { get; set; }

            public string CountryCode { get; set; }

            public string PinCode { get; set; }
        }

        /// <summary>
        /// StateCode and OtherTaxLaw can be omitted. The rest, including the long Amount, are
        /// always written.
        /// </summary>
        public class Form3cdRefundDmdPrevYrJson
        {
            public string FinYear { get; set; }

            public string NameOfTaxLaw { get; set; }

            public string TypeOfAmount { get; set; }

            public string DateOfDemand { get; set; }

            public long Amount { get; set; }

            public string Remarks { get; set; }

            public string StateCode { get; set; }

            public bool ShouldSerializeStateCode() { if (string.IsNullOrEmpty(StateCode)) return false; else return true; }

            public string OtherTaxLaw { get; set; }

            public bool ShouldSerializeOtherTaxLaw() { if (string.IsNullOrEmpty(OtherTaxLaw)) return false; else return true; }
        }

        /// <summary>
        /// The flag is always written, and the detail text only when present. AuditExciseJson and
        /// AuditSec72Json below use the same pattern.
        /// </summary>
        public class CostAuditJson
        {
            public string CostAuditFlag { get; set; }

            public string CostAuditDetail { get; set; }

            public bool ShouldSerializeCostAuditDetail() { if (string.IsNullOrEmpty(CostAuditDetail)) return false; else return true; }
        }

        public class AuditExciseJson
        {
            public string AuditExciseFlag { get; set; }

            public string AuditExciseDetail { get; set; }

            public bool ShouldSerializeAuditExciseDetail() { if (string.IsNullOrEmpty(AuditExciseDetail)) return false; else return true; }
        }

        public class AuditSec72Json
        {
            public string AuditSec72Flag { get; set; }

            public string AuditSec72Detail { get; set; }

            public bool ShouldSerializeAuditSec72Detail() { if (string.IsNullOrEmpty(AuditSec72Detail)) return false; else return true; }
        }

        public class Form3cdSec269ST31baJson
        {
            public string NameOfPayer { get; set; }

            public string AddressOfPayer { get; set; }

            public string PANOfPayer { get; set; }

            public bool ShouldSerializePANOfPayer() { if (string.IsNullOrEmpty(PANOfPayer)) return false; else return true; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public string NatureOfTransaction { get; set; }

            public long ReceiptAmount { get; set; }

            public string ReceiptDate { get; set; }
        }

        public class Form3cdSec269ST31bdJson
        {
            public string NameOfPayee { get; set; }

            public string AddressOfPayee { get; set; }

            public string PANOfPayee { get; set; }

            public bool ShouldSerializePANOfPayee() { if (string.IsNullOrEmpty(PANOfPayee)) return false; else return true; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public long PaymentAmount { get; set; }
        }

        /// <summary>
        /// RelatedPAN and AadhaarCardNo can be omitted. Party name, type, the long Amount and
        /// NatureOfTrnsc are always written.
        /// </summary>
        public class Form3cdPymtSec40a2bDetailJson
        {
            public string RelatedParyName { get; set; }

            public string RelatedParyType { get; set; }

            public long Amount { get; set; }

            public string RelatedPAN { get; set; }

            public bool ShouldSerializeRelatedPAN() { if (string.IsNullOrEmpty(RelatedPAN)) return false; else return true; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public string NatureOfTrnsc { get; set; }
        }

        /// <summary>
        /// Only NameOfParty can be omitted. SectionNo, Description and Amount always appear.
        /// </summary>
        public class Form3cdProfGainsTaxJson
        {
            public string SectionNo { get; set; }

            public string NameOfParty { get; set; }

            public bool ShouldSerializeNameOfParty() { if (string.IsNullOrEmpty(NameOfParty)) return false; else return true; }

            public string Description { get; set; }

            public long Amount { get; set; }
        }

        /// <summary>
        /// Amount1, Amount2 and Amount are three separate longs, and the class does not derive
        /// Amount from the other two. Only Computation can be omitted.
        /// </summary>
        public class Form3cdProfGainsTaxSec41Json
        {
            public string NameOfParty { get; set; }

            public long Amount1 { get; set; }

            public long Amount2 { get; set; }

            public long Amount { get; set; }

            public string SectionNo { get; set; }

            public string Description { get; set; }

            public string Computation { get; set; }

            public bool ShouldSerializeComputation() { if (string.IsNullOrEmpty(Computation)) return false; else return true; }
        }

        /// <summary>
        /// Loan-taken row. NatureAmtCdeType is dropped only when null, and LoanDepChqDrftType and
        /// PleaseSpfy when null or empty. The two flags and both amounts always appear.
        /// Form3cdSec269SSDtlsJson and Form3cdAmtSec269tDetailJson below follow the same layout
        /// with B- and C-suffixed names.
        /// </summary>
        public class Form3cdAmtSec269ssDetailJson
        {
            public string PanNoLender { get; set; }

            public bool ShouldSerializePanNoLender() { if (string.IsNullOrEmpty(PanNoLender)) return false; else return true; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public string LenderName { get; set; }

            public string LenderAddress { get; set; }

            public long AmtLoanDeposit { get; set; }

            public string LoanDepChqDrftFlag { get; set; }

            public string LoanDepSqrdPyFlag { get; set; }

            public long MaxAmtOsAccPy { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string NatureAmtCdeType { get; set; }

            public string LoanDepChqDrftType { get; set; }

            public bool ShouldSerializeLoanDepChqDrftType() { if (string.IsNullOrEmpty(LoanDepChqDrftType)) return false; else return true; }

            public string PleaseSpfy { get; set; }

            public bool ShouldSerializePleaseSpfy() { if (string.IsNullOrEmpty(PleaseSpfy)) return false; else return true; }
        }

        /// <summary>
        /// Four amount-and-treatment pairs. Each long is always written, while its treatment text
        /// is dropped when null or empty, so a balance of 0 with no treatment writes BalanceAmount:
        /// 0 on its own.
        /// </summary>
        public class Form3cdPlJson
        {
            public long OpeningBalAmount { get; set; }

            public string OpeningBalTreatmentPl { get; set; }

            public bool ShouldSerializeOpeningBalTreatmentPl() { if (string.IsNullOrEmpty(OpeningBalTreatmentPl)) return false; else return true; }

            public long CenvatAvailAmount { get; set; }

            public string CenvatAvailTreatmentPl { get; set; }

            public bool ShouldSerializeCenvatAvailTreatmentPl() { if (string.IsNullOrEmpty(CenvatAvailTreatmentPl)) return false; else return true; }

            public long CenvatUtilizedAmount { get; set; }

            public string CenvatUtilizedTreatmentPl { get; set; }

            public bool ShouldSerializeCenvatUtilizedTreatmentPl() { if (string.IsNullOrEmpty(CenvatUtilizedTreatmentPl)) return false; else return true; }

            public long BalanceAmount { get; set; }

            public string BalanceTreatmentPl { get; set; }

            public bool ShouldSerializeBalanceTreatmentPl() { if (string.IsNullOrEmpty(BalanceTreatmentPl)) return false; else return true; }
        }

        public class Form3cdModvatJson
        {
            public long Amount { get; set; }

            public string TreatmentOsModVat { get; set; }
        }

        /// <summary>
        /// All four members are always written. PriorYear is a string, so no year format is
        /// enforced.
        /// </summary>
        public class Form3cdIncExpPriorPlAccJson
        {
            public string Type { get; set; }

            public string Particulars { get; set; }

            public long Amount { get; set; }

            public string PriorYear { get; set; }
        }

        /// <summary>
        /// OsAccPy is a string here, whereas the matching MaxAmtOsAccPy in the other two loan rows
        /// is a long.
        /// </summary>
        public class Form3cdSec269SSDtlsJson
        {
            public string ReceiverPanNo { get; set; }

            public bool ShouldSerializeReceiverPanNo() { if (string.IsNullOrEmpty(ReceiverPanNo)) return false; else return true; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public string ReceiverName { get; set; }

            public string ReceiverAddress { get; set; }

            public long AmtAccepted { get; set; }

            public string OsAccPy { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string NatureAmtCdeBType { get; set; }

            public string LoanDepChqDrftType { get; set; }

            public bool ShouldSerializeLoanDepChqDrftType() { if (string.IsNullOrEmpty(LoanDepChqDrftType)) return false; else return true; }

            public string PleaseSpfyB { get; set; }

            public bool ShouldSerializePleaseSpfyB() { if (string.IsNullOrEmpty(PleaseSpfyB)) return false; else return true; }
        }

        public class Form3cdAmtSec269tDetailJson
        {
            public string PayeePanNo { get; set; }

            public bool ShouldSerializePayeePanNo() { if (string.IsNullOrEmpty(PayeePanNo)) return false; else return true; }

            public string PayeeName { get; set; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            public string PayeeAddress { get; set; }

            public long AmtRepayment { get; set; }

            public long MaxAmtOsAccPy { get; set; }

            public string RepaymentChqDraftFlag { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string NatureAmtCdeCType { get; set; }

            public string RepaymentChqDraftType { get; set; }

            public bool ShouldSerializeRepaymentChqDraftType() { if (string.IsNullOrEmpty(RepaymentChqDraftType)) return false; else return true; }

            public string PleaseSpfyC { get; set; }

            public bool ShouldSerializePleaseSpfyC() { if (string.IsNullOrEmpty(PleaseSpfyC)) return false; else return true; }
        }

        /// <summary>
        /// The audit start and end dates are dropped when null. TypeOfAccount is always written.
        /// </summary>
        public class PointAJson
        {
            public string TypeOfAccount { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string AuditStartDate { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string AuditEndDate { get; set; }
        }

        /// <summary>
        /// A code and a value, both strings with no rule, so both keys always appear.
        /// </summary>
        public class ObservationsJson
        {
            public string ObservationsCode { get; set; }

            public string ObservationsVal { get; set; }
        }

        /// <summary>
        /// Both members are strings with the null-only rule. NatureAmount therefore carries text
        /// rather than a number, and an empty string is still written.
        /// </summary>
        public class expendSec40ATypeJson
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string NatureOfIncome { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string NatureAmount { get; set; }
        }

        public class Form3cdInadmTypeJson
        {
            public string ParticularType { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string Particulars { get; set; }
        }

        /// <summary>
        /// String-typed counterpart of the depositor rows near the top. AmtDeposit is a string
        /// dropped only when null, and AadhaarCardNo is added with the null-or-empty rule.
        /// </summary>
        public class FormSection269TJson
        {
            public string DepositorPanNo { get; set; }

            public bool ShouldSerializeDepositorPanNo() { if (string.IsNullOrEmpty(DepositorPanNo)) return false; else return true; }

            public string AadhaarCardNo { get; set; }

            public bool ShouldSerializeAadhaarCardNo() { if (string.IsNullOrEmpty(AadhaarCardNo)) return false; else return true; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string DepositorName { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string DepositorAddress { get; set; }

            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public string AmtDeposit { get; set; }
        }

        /// <summary>
        /// Uses the same field names as the yearly ratio shapes but different types.
        /// GrossprofitTurnover is a long dropped at zero. The remaining ratio and part fields are
        /// strings dropped when null or empty, so a blank value disappears from the output.
        /// TotalTurnover is a long and is therefore written even when 0.
        /// </summary>
        public class ProfTurnOvrTypeJson
        {
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public long TotalTurnover { get; set; }

            public long GrossprofitTurnover { get; set; }

            public bool ShouldSerializeGrossprofitTurnover() { if (GrossprofitTurnover != 0) return true; else return false; }

            public string NetprofitTurnover1 { get; set; }

            public bool ShouldSerializeNetprofitTurnover1() { if (string.IsNullOrEmpty(NetprofitTurnover1)) return false; else return true; }

            public string StockInTrade { get; set; }

            public bool ShouldSerializeStockInTrade() { if (string.IsNullOrEmpty(StockInTrade)) return false; else return true; }

            public string MaterialconsumedFinishedgoods { get; set; }

            public bool ShouldSerializeMaterialconsumedFinishedgoods() { if (string.IsNullOrEmpty(MaterialconsumedFinishedgoods)) return false; else return true; }

            public string GrosProfNumertr { get; set; }

            public bool ShouldSerializeGrosProfNumertr() { if (string.IsNullOrEmpty(GrosProfNumertr)) return false; else return true; }

            public string GrosProfDmntr { get; set; }

            public bool ShouldSerializeGrosProfDmntr() { if (string.IsNullOrEmpty(GrosProfDmntr)) return false; else return true; }

            public string NetProfNumertr { get; set; }

            public bool ShouldSerializeNetProfNumertr() { if (string.IsNullOrEmpty(NetProfNumertr)) return false; else return true; }

            public string NetProfDmntr { get; set; }

            public bool ShouldSerializeNetProfDmntr() {if(string.IsNullOrEmpty(NetProfDmntr)) return false; else return true;}

            public string StockTradeNmrtr { get; set; }

            public bool ShouldSerializeStockTradeNmrtr() { if (string.IsNullOrEmpty(StockTradeNmrtr)) return false; else return true; }

            public string StockTradeDmntr { get; set; }

            public bool ShouldSerializeStockTradeDmntr() { if (string.IsNullOrEmpty(StockTradeDmntr)) return false; else return true; }

            public string MaterialNumrtr { get; set; }

            public bool ShouldSerializeMaterialNumrtr() { if (string.IsNullOrEmpty(MaterialNumrtr)) return false; else return true; }

            public string MaterialDmntr { get; set; }

            public bool ShouldSerializeMaterialDmntr() { if (string.IsNullOrEmpty(MaterialDmntr)) return false; else return true; }
        }

        /// <summary>
        /// Shared attachment holder, used by every Info wrapper above and by the depreciation
        /// AdditionsInfo and DeductionsInfo. HasMoreThan500 is a string with no rule, so it is
        /// written exactly as given, null included.
        /// </summary>
        public class CsvDtlsJson
        {
            public string HasMoreThan500 { get; set; }

            public AttachmentJson Attachment { get; set; }
            /// <summary>
            /// encodedData, mimetype and hash are plain strings carried as given. This class
            /// neither encodes the data nor computes or checks the hash, so any agreement between
            /// hash and encodedData is up to whoever fills them.
            /// </summary>
            public class AttachmentJson
            {
                public string encodedData { get; set; }

                public string mimetype { get; set; }

                public string hash { get; set; }
            }
        }
    }
}
