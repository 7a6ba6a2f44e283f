/*
 * Declares JSON data classes, nested under ITR3UMainJson.ITRJSon, that Newtonsoft.Json writes to
 * and reads from a nested document of amounts, names and codes. The classes are plain
 * auto-properties with no logic beyond serialization hints, so callers must fill every figure,
 * including each total, before serializing. Two Newtonsoft conventions decide what gets written. A
 * property marked NullValueHandling.Ignore is left out when null. A public bool method named
 * ShouldSerialize plus the exact property name is called by the serializer, and the property is
 * dropped when it returns false. Amounts are whole-number longs; optional strings are dropped when
 * null or empty, and optional amounts when zero.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR3UMainJson
    {
        public partial class ITRJSon
        {
            public partial class DebitstoplJSon
            {
                /// <summary>
                /// These three detail objects share one shape (NonResOtherCompany, Others, Total).
                /// They have no NullValueHandling attribute, so under default settings a null one
                /// is written as JSON null rather than left out, unlike BadDebtDtls below.
                /// </summary>
                public ITRJSon.CommissionexpdrdtlsJSon CommissionExpdrDtls { get; set; }
                public ITRJSon.RoyalitydtlsJSon RoyalityDtls { get; set; }
                public ITRJSon.ProfessionalconstdtlsJSon ProfessionalConstDtls { get; set; }
                /// <summary>
                /// Plain long amounts without a ShouldSerialize method are written even when never
                /// set, so an unset figure appears as 0 unless the serializer settings drop default
                /// values.
                /// </summary>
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
                public ITRJSon.RatestaxespaysJSon RatesTaxesPays { get; set; }
                public long AuditFee { get; set; }
                /// <summary>
                /// Left out of the output when the list is null, but an empty list is still written
                /// as []. Nothing in this class sums the list into OtherExpenses, so the caller
                /// must keep the two figures in step.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OtherExpensesDtlsJson> OtherExpensesDtls { get; set; }
                public long OtherExpenses { get; set; }
                /// <summary>
                /// Unlike the other detail objects above, a null BadDebtDtls is omitted entirely
                /// instead of being written as null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ITRJSon.BaddebtdtlsJSon BadDebtDtls { get; set; }
                public long ProvForBadDoubtDebt { get; set; }
                public long OthProvisionsExpdr { get; set; }
                /// <summary>
                /// PBIDTA, DepreciationAmort and PBT are independent stored values. For example,
                /// setting PBIDTA to 500 and DepreciationAmort to 200 leaves PBT at whatever was
                /// assigned, which is 0 by default.
                /// </summary>
                public long PBIDTA { get; set; }
                public ITRJSon.InterestexpdrtdtlsJSon InterestExpdrtDtls { get; set; }
                public long DepreciationAmort { get; set; }
                public long PBT { get; set; }

                /// <summary>
                /// Nested inside DebitstoplJSon, so outside code must name it
                /// DebitstoplJSon.OtherExpensesDtlsJson. Both fields are written even when null or
                /// 0, because neither has a ShouldSerialize method or a null-handling attribute.
                /// </summary>
                public class OtherExpensesDtlsJson
                {
					public string ExpenseNature { get; set; }
					public long Amount { get; set; }
				}
            }

            /// <summary>
            /// The component amounts and TotEmployeeComp are stored side by side. The class never
            /// adds them up, so TotEmployeeComp stays 0 unless it is assigned.
            /// </summary>
            public class EmployeecompJSon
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
                /// <summary>
                /// Newtonsoft finds this method by name (ShouldSerialize + AnyCompPaidToNonRes) and
                /// omits the property when it returns false. Both null and "" are omitted, while a
                /// whitespace-only string is still written. Renaming the property without renaming
                /// this method silently turns the check off.
                /// </summary>
                public bool ShouldSerializeAnyCompPaidToNonRes()
                {
                    if (string.IsNullOrEmpty(AnyCompPaidToNonRes))
                        return false;
                    else
                        return true;
                }
                public long AmtPaidToNonRes { get; set; }
                /// <summary>
                /// A value of 0 is treated as not given and is left out, while any other value,
                /// including a negative one, is written. This check is independent of the flag
                /// above, so either one can appear in the output without the other.
                /// </summary>
                public bool ShouldSerializeAmtPaidToNonRes()
                {
                    if (AmtPaidToNonRes != 0)
                        return true;
                    else
                        return false;
                }
            }

            /// <summary>
            /// Totals are plain stored values: MedInsur 100 and LifeInsur 50 still leave
            /// TotInsurances at 0 until it is set.
            /// </summary>
            public class InsurancesJSon
            {
                public long MedInsur { get; set; }
                public long LifeInsur { get; set; }
                public long KeyManInsur { get; set; }
                public long OthInsur { get; set; }
                public long TotInsurances { get; set; }
            }

            /// <summary>
            /// CommissionexpdrdtlsJSon, RoyalitydtlsJSon and ProfessionalconstdtlsJSon are three
            /// separate types with identical members. One cannot be assigned where another is
            /// expected, even though their JSON looks the same.
            /// </summary>
            public class CommissionexpdrdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                /// <summary>
                /// Total is not computed from NonResOtherCompany and Others, so the caller must set
                /// it.
                /// </summary>
                public long Total { get; set; }
            }

            public class RoyalitydtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }
            public class ProfessionalconstdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long Total { get; set; }
            }

            /// <summary>
            /// Wraps a single ExciseCustomsVATJson. AmtExciseCustomsVATOutstandingJson further down
            /// has the same wrapper shape but is a distinct type.
            /// </summary>
            public class RatestaxespaysJSon
            {
                public ITRJSon.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Holds two itemised lists, each with its own stored total, plus a lump figure and the
            /// overall BadDebt. The lists drop out of the output when null, while every total is
            /// written even at 0.
            /// </summary>
            public class BaddebtdtlsJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.BadDebtAmtDtlsJSon> BadDebtAmtDtls { get; set; }
                public long BadDebtAmtDtlsTotal { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ITRJSon.OthersPANNotAvlblDtlJSon> OthersPANNotAvlblDtl { get; set; }
                public long OthersPANNotAvlblDtlTotal { get; set; }
                public long OthersAmtLt1Lakh { get; set; }
                public long BadDebt { get; set; }
            }

            /// <summary>
            /// One itemised entry keyed by PAN. Aadhaar is optional and is omitted when null or
            /// empty, while PAN has no such check and is written even when null.
            /// </summary>
            public class BadDebtAmtDtlsJSon
            {
                public string PAN { get; set; }
                public string Aadhaar { get; set; }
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
            /// Entry for a party listed without PAN. Most address strings are written even when
            /// null. Only the building name, street, PinCode and ZipCode drop out, when they are
            /// empty or 0.
            /// </summary>
            public class OthersPANNotAvlblDtlJSon
            {
                public string Name { get; set; }
                public string FlatDoorBlockNumber { get; set; }
                public string PremisesBuildingName { get; set; }
                public bool ShouldSerializePremisesBuildingName()
                {
                    if (string.IsNullOrEmpty(PremisesBuildingName))
                        return false;
                    else
                        return true;
                }
                public string RoadStreetPostOffice { get; set; }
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
                /// PinCode is a long, so 0 means not given and is omitted. PinCode and ZipCode are
                /// checked separately, so both, either or neither may appear in one entry.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode != 0)
                        return true;
                    else
                        return false;
				}
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
                public long Amount { get; set; }
            }

            /// <summary>
            /// Has the same two-way split as the commission group, but its total is named
            /// InterestExpdr rather than Total. Code that copies between these shapes cannot rely
            /// on a common member name.
            /// </summary>
            public class InterestexpdrtdtlsJSon
            {
                public long NonResOtherCompany { get; set; }
                public long Others { get; set; }
                public long InterestExpdr { get; set; }
            }

            /// <summary>
            /// Appropriation figures are kept exactly as given. For example, ProvForCurrTax and
            /// ProvDefTax are not subtracted from anything here to produce ProfitAfterTax.
            /// </summary>
            public class TaxprovapprJSon
            {
                public long ProvForCurrTax { get; set; }
                public long ProvDefTax { get; set; }
                public long ProfitAfterTax { get; set; }
                public long BalBFPrevYr { get; set; }
                public long AmtAvlAppr { get; set; }
                public long TrfToReserves { get; set; }
                public long ProprietorAccBalTrf { get; set; }
            }

			/// <summary>
			/// NatOfBus44ADJSon, NatOfBus44ADAJSon and NatOfBus44AEJSon differ only in the name of
			/// the code property (CodeAD, CodeADA, CodeAE), so the JSON key shows which kind an
			/// entry is. Description is the one optional field in each.
			/// </summary>
			public class NatOfBus44ADJSon
			{
				public string NameOfBusiness { get; set; }
				public string CodeAD { get; set; }
				public string Description { get; set; }
				/// <summary>
				/// Called by the serializer to drop Description when it is null or empty.
				/// NameOfBusiness and CodeAD have no check and are written even when null.
				/// </summary>
				public bool ShouldSerializeDescription()
				{
					if (string.IsNullOrEmpty(Description))
						return false;
					else
						return true;
				}
			}
			public class NatOfBus44ADAJSon
			{
				public string NameOfBusiness { get; set; }
				public string CodeADA { get; set; }
				public string Description { get; set; }
				public bool ShouldSerializeDescription()
				{
					if (string.IsNullOrEmpty(Description))
						return false;
					else
						return true;
				}
			}
			public class NatOfBus44AEJSon
			{
				public string NameOfBusiness { get; set; }
				public string CodeAE { get; set; }
				public string Description { get; set; }
				public bool ShouldSerializeDescription()
				{
					if (string.IsNullOrEmpty(Description))
						return false;
					else
						return true;
				}
			}
			/// <summary>
			/// Every member here is written, including a zero tonnage or holding period.
			/// OwnedLeasedHiredFlag is a free string, and its value is not checked in this class.
			/// </summary>
			public class GoodsDtlsUs44AEJSon
            {
                public string RegNumberGoodsCarriage { get; set; }
                public string OwnedLeasedHiredFlag { get; set; }
                public long TonnageCapacity { get; set; }
                public long HoldingPeriod { get; set; }
                public long PresumptiveIncome { get; set; }
            }

            /// <summary>
            /// The optional amounts in this class are dropped when 0. GrsTrnOverOrReceipt and
            /// TotPersumptiveInc44AD have no check and are written even at 0.
            /// </summary>
            public class Persumptiveinc44adJSon
            {
                public long GrsTrnOverOrReceipt { get; set; }
                public long GrsTrnOverBank { get; set; }
                /// <summary>
                /// The bank and other-mode split is optional. GrsTrnOverOrReceipt 1000 with
                /// GrsTrnOverBank 0 and GrsTrnOverAnyOthMode 0 produces only the gross key and
                /// TotPersumptiveInc44AD.
                /// </summary>
                public bool ShouldSerializeGrsTrnOverBank()
                {
                    if (GrsTrnOverBank != 0)
                        return true;
                    else
                        return false;
                }
                public long GrsTrnOverAnyOthMode { get; set; }
                public bool ShouldSerializeGrsTrnOverAnyOthMode()
                {
                    if (GrsTrnOverAnyOthMode != 0)
                        return true;
                    else
                        return false;
                }
                public long TotPersumptiveInc44AD { get; set; }
                public long PersumptiveInc44AD6Per { get; set; }
                /// <summary>
                /// PersumptiveInc44AD6Per and PersumptiveInc44AD8Per are checked independently, so
                /// setting only one leaves the other out of the JSON. Their sum is not compared
                /// with TotPersumptiveInc44AD anywhere here.
                /// </summary>
                public bool ShouldSerializePersumptiveInc44AD6Per()
                {
                    if (PersumptiveInc44AD6Per != 0)
                        return true;
                    else
                        return false;
                }
                public long PersumptiveInc44AD8Per { get; set; }
                public bool ShouldSerializePersumptiveInc44AD8Per()
                {
                    if (PersumptiveInc44AD8Per != 0)
                        return true;
                    else
                        return false;
                }
            }

            public class Persumptiveinc44adaJSon
            {
                public long GrsReceipt { get; set; }
                public long TotPersumptiveInc44ADA { get; set; }
                /// <summary>
                /// GrsReceipt is written even at 0, while the total is dropped when 0. A receipt
                /// with no computed total therefore appears on its own.
                /// </summary>
                public bool ShouldSerializeTotPersumptiveInc44ADA()
                {
                    if (TotPersumptiveInc44ADA != 0)
                        return true;
                    else
                        return false;
                }
            }

            /// <summary>
            /// Two parallel groups of receipt, profit and expense figures, the second marked by the
            /// Prf suffix. All are written, and none is derived, so NetProfit equals GrossProfit
            /// minus Expenses only if the caller sets it that way.
            /// </summary>
            public class NobooksofaccplJSon
            {
                public long GrossReceipt { get; set; }
                public long GrsRcptAccPayeeOrBankMode { get; set; }
                public long GrsRcptOtherMode { get; set; }
                public long GrossProfit { get; set; }
                public long Expenses { get; set; }
                public long NetProfit { get; set; }
                public long GrossReceiptPrf { get; set; }
                public long GrsRcptAccPayeeOrBankModePrf { get; set; }
                public long GrsRcptOtherModePrf { get; set; }
                public long GrossProfitPrf { get; set; }
                public long ExpensesPrf { get; set; }
                public long NetProfitPrf { get; set; }
                public long TotBusinessProfession { get; set; }
            }

            /// <summary>
            /// Groups method flags with nested disallowance objects. Only MethodOfValClgStk is
            /// dropped when null; the other nested objects are written as null when unset under
            /// default settings.
            /// </summary>
            public class PARTA_OIJSon
            {
                public string MethodOfAcct { get; set; }
                public string ChangeInAcctMethFlg { get; set; }
                public long ProfDeviatDueAcctMeth { get; set; }
                public long DecProOrIncLossUs145_2 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }
                public NoCredToPLAmtJson NoCredToPLAmt { get; set; }
                public AmtDisallUs36Json AmtDisallUs36 { get; set; }
                public AmtDisallUs37Json AmtDisallUs37 { get; set; }
                public AmtDisallUs40Json AmtDisallUs40 { get; set; }
                public AmtDisallUs40AJson AmtDisallUs40A { get; set; }
                public AmtDisallUs43BPyNowAllJson AmtDisallUs43BPyNowAll { get; set; }
                public AmtDisall43BJson AmtDisall43B { get; set; }
                public AmtExciseCustomsVATOutstandingJson AmtExciseCustomsVATOutstanding { get; set; }
                /// <summary>
                /// DeemedProfUs33ABs is written even at 0, whereas DeemedProfUs33AB and
                /// DeemedProfUs33ABA below are dropped when 0. The trailing s is part of the key
                /// name, so these are three distinct JSON keys.
                /// </summary>
                public long DeemedProfUs33ABs { get; set; }
                public long DeemedProfUs33AB { get; set; }
                public bool ShouldSerializeDeemedProfUs33AB()
                {
                    if (DeemedProfUs33AB != 0)
                        return true;
                    else
                        return false;
                }
                public long DeemedProfUs33ABA { get; set; }
                public bool ShouldSerializeDeemedProfUs33ABA()
                {
                    if (DeemedProfUs33ABA != 0)
                        return true;
                    else
                        return false;
                }
                public long ProfTaxAmtUs41 { get; set; }
                public long PriorAmtIncCrDrPL { get; set; }
                public long AmountOfExpDisAllwUs14A { get; set; }
                /// <summary>
                /// A flag string with no ShouldSerialize method, so a null value is written as JSON
                /// null.
                /// </summary>
                public string ScheduleTPSAFlg { get; set; }

                /// <summary>
                /// Nested inside PARTA_OIJSon, so outside code refers to it as
                /// PARTA_OIJSon.MethodOfValClgStkJson. All five members are written whenever the
                /// object itself is present.
                /// </summary>
                public class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }
                    public string ValFinishedGoods { get; set; }
                    public string ChngStockValMetFlg { get; set; }
                    public long EffectOnPL { get; set; }
                    public long DecProOrIncLossUs145_A { get; set; }
                }

                /// <summary>
                /// TotNoCredToPLAmt is stored beside the items and is not summed from them.
                /// </summary>
                public class NoCredToPLAmtJson
                {
                    public long Section28Items { get; set; }
                    public long ProformaCreditsDue { get; set; }
                    public long PrevYrEscalClaim { get; set; }
                    public long OthItemInc { get; set; }
                    public long CapReceipt { get; set; }
                    public long TotNoCredToPLAmt { get; set; }
                }

                /// <summary>
                /// A long run of separate amounts ending in a stored total. Nothing here sums them,
                /// so changing any item means the caller must update TotAmtDisallUs36 as well.
                /// </summary>
                public class AmtDisallUs36Json
                {
                    public long StkInsurPrem { get; set; }
                    public long EmpHealthInsurPrem { get; set; }
                    public long EmpBonusCommSum { get; set; }
                    public long IntOnBorrCap { get; set; }
                    public long ZeroCoupBondDisc { get; set; }
                    public long RecogPFContribAmt { get; set; }
                    public long AppSuperAnnFundAmt { get; set; }
                    public long PensionSchemeSec80CCD { get; set; }
                    public long AppGratFundAmt { get; set; }
                    public long OthFundAmt { get; set; }
                    public long EmpContributionCredits { get; set; }
                    public long BadDebtDoubtAmt { get; set; }
                    public long BadDebtDoubtProvn { get; set; }
                    public long SpecResrvTranfr { get; set; }
                    public long FamPlanPromoExp { get; set; }
                    public long SecuritiesPaidAmt { get; set; }
                    public long MrktLossOthExpLossICDS { get; set; }
                    public long OthDisallowances { get; set; }
                    public long TotAmtDisallUs36 { get; set; }
                }

                public class AmtDisallUs37Json
                {
                    public long CapitalNatureExp { get; set; }
                    public long PersonalExp { get; set; }
                    public long BusOrProfessnExp { get; set; }
                    public long PoliticPartyExp { get; set; }
                    public long LawVoilatPenalExp { get; set; }
                    public long OthPenalFineExp { get; set; }
                    public long OffenceExp { get; set; }
                    public long ContigentLiability { get; set; }
                    public long OthAmtNotAllowUs37 { get; set; }
                    public long TotAmtDisallUs37 { get; set; }
                }

                /// <summary>
                /// AmtDisallUs40PyNowAll is stored apart from TotAmtDisallUs40, and no code in this
                /// class relates the two.
                /// </summary>
                public class AmtDisallUs40Json
                {
                    public long NonCompChapXVIIBAmt { get; set; }
                    public long NonComp40aiiChapXVIIBAmt { get; set; }
                    public long NonComp40aibChapXVIIBAmt { get; set; }
                    public long NonComp40aiiiChapXVIIBAmt { get; set; }
                    public long TaxAmtOnProfits { get; set; }
                    public long WTAmt { get; set; }
                    public long RolyatyOrServiceFee { get; set; }
                    public long IntSalBonPartner { get; set; }
                    public long OthDisallow { get; set; }
                    public long TotAmtDisallUs40 { get; set; }
                    public long AmtDisallUs40PyNowAll { get; set; }
                }

                public class AmtDisallUs40AJson
                {
                    public long AmtPaidUs40A2b { get; set; }
                    public long AmtGT20kCash { get; set; }
                    public long ProvPmtGrat { get; set; }
                    public long ContToSetupTrust { get; set; }
                    public long OthDisallow { get; set; }
                    public long TotAmtDisallUs40A { get; set; }
                }

                /// <summary>
                /// AmtDisallUs43BPyNowAllJson and AmtDisall43BJson both expose a property named
                /// AmtUs43B, but of different nested types. The two cannot be swapped for one
                /// another.
                /// </summary>
                public class AmtDisallUs43BPyNowAllJson
                {
                    public AmtUs43BNowAllJson AmtUs43B { get; set; }

                    public class AmtUs43BNowAllJson
                    {
                        public long TaxDutyCesAmt { get; set; }
                        public long ContToEmpPFSFGF { get; set; }
                        public long EmpBonusComm { get; set; }
                        public long IntPayaleToFI { get; set; }
                        public long IntPayaleToFISchBank { get; set; }
                        public long LeaveEncashPayable { get; set; }
                        public long RailwayAssetsPayable { get; set; }
                        public long TotAmtUs43b { get; set; }
                    }
                }

                public class AmtDisall43BJson
                {
                    public AmtUs43BJson AmtUs43B { get; set; }

                    /// <summary>
                    /// Has the same members as AmtUs43BNowAllJson plus SumPayaleLoanBrToFinComp.
                    /// Copying values between the two types has to handle that extra field by hand.
                    /// </summary>
                    public class AmtUs43BJson
                    {
                        public long TaxDutyCesAmt { get; set; }
                        public long ContToEmpPFSFGF { get; set; }
                        public long EmpBonusComm { get; set; }
                        public long IntPayaleToFI { get; set; }
                        public long SumPayaleLoanBrToFinComp { get; set; }
                        public long IntPayaleToFISchBank { get; set; }
                        public long LeaveEncashPayable { get; set; }
                        public long RailwayAssetsPayable { get; set; }
                        public long TotAmtUs43b { get; set; }
                    }
                }

                /// <summary>
                /// Same single-member wrapper shape as RatestaxespaysJSon, but a distinct type.
                /// </summary>
                public class AmtExciseCustomsVATOutstandingJson
                {
                    public ITRJSon.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                }
            }

            /// <summary>
            /// Either concern may be left null and is then omitted. A document can therefore carry
            /// trading details, manufacturing details, both or neither.
            /// </summary>
            public class PARTA_QDJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TradingconcernJSon TradingConcern { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ManfactrconcernJSon ManfactrConcern { get; set; }
                /// <summary>
                /// The QuantitDet list has no null handling, so a TradingConcern with a null list
                /// writes QuantitDet as null.
                /// </summary>
                public class TradingconcernJSon
                {
                    public List<QuantitDetJson> QuantitDet { get; set; }
                }

                /// <summary>
                /// The raw-material rows and the finished or by-product rows both use the
                /// QuantitDetJson row type declared in PARTA_QDJSon.
                /// </summary>
                public class ManfactrconcernJSon
                {
                    public RawmaterialJSon RawMaterial { get; set; }
                    public FinishrbyprodJSon FinishrByProd { get; set; }

                    public class RawmaterialJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }

                    public class FinishrbyprodJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                }

                /// <summary>
                /// One stock row type shared by all three lists. The optional columns below are
                /// omitted when 0, so rows that leave consumption, manufacture and yield at 0 carry
                /// none of those keys.
                /// </summary>
                public class QuantitDetJson
                {
                    public string ItemName { get; set; }
                    public string UnitOfMeasure { get; set; }
                    public long OpeningStock { get; set; }
                    public long PurchaseQty { get; set; }
                    public long PrevYrConsum { get; set; }
                    public bool ShouldSerializePrevYrConsum()
                    {
                        if (PrevYrConsum != 0)
                            return true;
                        else
                            return false;
                    }
                    public long PrevyrManfact { get; set; }
                    public bool ShouldSerializePrevyrManfact()
                    {
                        if (PrevyrManfact != 0)
                            return true;
                        else
                            return false;
                    }
                    public long SaleQty { get; set; }
                    public long ClgStock { get; set; }
                    public long yldFinisProd { get; set; }
                    /// <summary>
                    /// The method name matches the lower-case property name yldFinisProd exactly,
                    /// because Newtonsoft looks the method up by that name. Renaming either one
                    /// alone stops the zero check.
                    /// </summary>
                    public bool ShouldSerializeyldFinisProd()
                    {
                        if (yldFinisProd != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// PercentYld is a long, so the yield percentage is held as a whole number. A
                    /// value of 0 is treated as unset and omitted.
                    /// </summary>
                    public long PercentYld { get; set; }
                    public bool ShouldSerializePercentYld()
                    {
                        if (PercentYld != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// AnyShortExces is written even at 0. It is not derived from the opening,
                    /// purchase, sale and closing figures in this class.
                    /// </summary>
                    public long AnyShortExces { get; set; }
                }
            }

            public partial class ScheduleSJson
            {
                /// <summary>
                /// The Salaries list is omitted when null. The totals below are stored values and
                /// are not summed from the list.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<SalariesJson> Salaries { get; set; }
                public long TotalGrossSalary { get; set; }
                /// <summary>
                /// AllwncExtentExemptUs10 is a plain amount written even at 0, while
                /// AllwncExemptUs10 is a detail object dropped when null. They are separate keys
                /// and nothing here keeps them in step.
                /// </summary>
                public long AllwncExtentExemptUs10 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public AllwncExemptUs10Json AllwncExemptUs10 { get; set; }
                public long NetSalary { get; set; }
                /// <summary>
                /// The deduction components and DeductionUS16 are stored independently. For
                /// example, setting DeductionUnderSection16ia to 50000 leaves DeductionUS16 at 0
                /// until it is assigned.
                /// </summary>
                public long DeductionUS16 { get; set; }
                public long DeductionUnderSection16ia { get; set; }
                public long EntertainmntalwncUs16ii { get; set; }
                public long ProfessionalTaxUs16iii { get; set; }
                public long TotIncUnderHeadSalaries { get; set; }

                public partial class SalariesJson
                {
                    public string NameOfEmployer { get; set; }
                    public string NatureOfEmployment { get; set; }
                    public string TANofEmployer { get; set; }
                    /// <summary>
                    /// TANofEmployer is dropped when null or empty, while NameOfEmployer and
                    /// NatureOfEmployment have no check and are written even as null.
                    /// </summary>
                    public bool ShouldSerializeTANofEmployer()
                    {
                        if (string.IsNullOrEmpty(TANofEmployer))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Left out when null, so an employer entry may carry no address block at all.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AddressDetailJson AddressDetail { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public SalarysJson Salarys { get; set; }

                    /// <summary>
                    /// Three amount groups, each a long paired with an optional detail object. The
                    /// long is written even at 0, while its detail object is dropped when null, so
                    /// GrossSalary can appear without any breakdown.
                    /// </summary>
                    public class SalarysJson
                    {
                        public long GrossSalary { get; set; }
                        public long Salary { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfSalaryJson NatureOfSalary { get; set; }
                        public long ValueOfPerquisites { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfPerquisitesJson NatureOfPerquisites { get; set; }
                        public long ProfitsinLieuOfSalary { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public NatureOfProfitInLieuOfSalaryJson NatureOfProfitInLieuOfSalary { get; set; }
                    }

                    /// <summary>
                    /// NatureOfSalaryJson and NatureOfPerquisitesJson each declare their own
                    /// OthersIncDtlsJson. The two are the same shape but distinct types, so a list
                    /// built for one must be copied before it can go into the other.
                    /// </summary>
                    public class NatureOfSalaryJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// OthNatOfInc is dropped when null or empty. NatureDesc and OthAmount
                            /// have no such check and are written even when null or 0.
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

                    public class NatureOfPerquisitesJson
                    {
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                        public class OthersIncDtlsJson
                        {
                            public string NatureDesc { get; set; }
                            public string OthNatOfInc { get; set; }
                            /// <summary>
                            /// Follows the same rule as the salary entry: OthNatOfInc is left out
                            /// when null or empty, and the other two members are written as they
                            /// stand.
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
            }
        }
    }
}
