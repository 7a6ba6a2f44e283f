/*
 * Describes one nested JSON object as plain properties: strings, long amounts and a set of child
 * objects, several of which are groups of longs ending in a Tot field. Json.NET reads and writes
 * it by reflection. Two ShouldSerialize methods leave out DeemedProfUs33AB and DeemedProfUs33ABA
 * when they are zero, and MethodOfValClgStk is dropped when null. The outstanding-duty child
 * reuses PARTA_PLJson.ExciseCustomsVATJson, the same type that RatesTaxesPaysJson in
 * DebitsToPLJson wraps, so a change to that class alters both outputs.
 */
namespace BriteRex.API21
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public class PARTA_OIJSon
                {
                    /// <summary>
                    /// Strings have no default value. Under default serializer settings, an unset
                    /// MethodOfAcct or ChangeInAcctMethFlg is written as null rather than left out.
                    /// In this class, only MethodOfValClgStk (through its attribute) and the two
                    /// ShouldSerialize-gated amounts can be omitted.
                    /// </summary>
                    public string MethodOfAcct { get; set; }
                    public string ChangeInAcctMethFlg { get; set; }
                    /// <summary>
                    /// A long starts at 0, so an amount that is never set is still written as 0. It
                    /// also reads back as 0 when incoming JSON lacks the key.
                    /// </summary>
                    public long ProfDeviatDueAcctMeth { get; set; }
                    public long DecProOrIncLossUs145_2 { get; set; }

                    /// <summary>
                    /// NullValueHandling.Ignore drops this object from the output when it is null.
                    /// The child objects below lack the attribute, so they are written as null when
                    /// unset.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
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
                    /// DeemedProfUs33ABs has no ShouldSerialize method, so it is written even at 0.
                    /// It is a separate property from DeemedProfUs33AB below, and the two values do
                    /// not affect each other.
                    /// </summary>
                    public long DeemedProfUs33ABs { get; set; }
                    public long DeemedProfUs33AB { get; set; }

                    /// <summary>
                    /// Json.NET finds this method by its name, ShouldSerialize plus the property
                    /// name, and writes DeemedProfUs33AB only when the method returns true. A value
                    /// of 0 is omitted, while 1500 or -20 is written. Renaming the property without
                    /// renaming the method makes the zero value appear again. Reading JSON is
                    /// unaffected.
                    /// </summary>
                    public bool ShouldSerializeDeemedProfUs33AB()
                    {
                        if (DeemedProfUs33AB != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// DeemedProfUs33AC has no gating method, so it is always written.
                    /// </summary>
                    public long DeemedProfUs33AC { get; set; }
                    public long DeemedProfUs33ABA { get; set; }

                    /// <summary>
                    /// Follows the same rule as DeemedProfUs33AB. A zero DeemedProfUs33ABA is left
                    /// out of the JSON, and any other value, negative included, is written.
                    /// </summary>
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
                    public string ScheduleTPSAFlg { get; set; }

                    /// <summary>
                    /// Reached only through MethodOfValClgStk, which may be null. Its strings are
                    /// written as null when unset, and its two longs are written even at 0.
                    /// </summary>
                    public class MethodOfValClgStkJson
                    {
                        public string ValRawMaterial { get; set; }
                        public string ValFinishedGoods { get; set; }
                        public string ChngStockValMetFlg { get; set; }
                        public long EffectOnPL { get; set; }
                        public long DecProOrIncLossUs145_A { get; set; }
                    }

                    public class NoCredToPLAmtJson
                    {
                        public long Section28Items { get; set; }
                        public long ProformaCreditsDue { get; set; }
                        public long PrevYrEscalClaim { get; set; }
                        public long OthItemInc { get; set; }
                        public long CapReceipt { get; set; }
                        /// <summary>
                        /// TotNoCredToPLAmt holds whatever the caller sets. It is not computed from
                        /// the five amounts above, and nothing here keeps it equal to their sum.
                        /// </summary>
                        public long TotNoCredToPLAmt { get; set; }
                    }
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
                        public long ExpGovtApprovedSugarPrice { get; set; }
                        public long AnyOthDisallowance { get; set; }
                        /// <summary>
                        /// TotAmtDisallUs36 is stored, not derived. The class never adds the
                        /// amounts above into it.
                        /// </summary>
                        public long TotAmtDisallUs36 { get; set; }
                        /// <summary>
                        /// This child object follows the total. When unset it is written as null
                        /// rather than left out, and its Total is likewise a plain stored value,
                        /// not DeployedInIndia plus DeployedOutSideIndia.
                        /// </summary>
                        public NoOfEmployeesEmployedJson NoOfEmployeesEmployed { get; set; }
                        public class NoOfEmployeesEmployedJson
                        {
                            public long DeployedInIndia { get; set; }
                            public long DeployedOutSideIndia { get; set; }
                            public long Total { get; set; }
                        }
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
                        /// <summary>
                        /// TotAmtDisallUs37 is a stored amount that is not recomputed from the nine
                        /// amounts above.
                        /// </summary>
                        public long TotAmtDisallUs37 { get; set; }
                    }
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
                        public long AnyOthDisallowance { get; set; }
                        /// <summary>
                        /// TotAmtDisallUs40 is stored as set. AnyAmtOfSec40AllowPrevYr, declared
                        /// after it, is a separate amount that nothing here adds to or subtracts
                        /// from the total.
                        /// </summary>
                        public long TotAmtDisallUs40 { get; set; }
                        public long AnyAmtOfSec40AllowPrevYr { get; set; }
                    }
                    public class AmtDisallUs40AJson
                    {
                        public long AmtPaidUs40A2b { get; set; }
                        public long AmtGT20kCash { get; set; }
                        public long ProvPmtGrat { get; set; }
                        public long ContToSetupTrust { get; set; }
                        public long AnyOthDisallowance { get; set; }
                        /// <summary>
                        /// TotAmtDisallUs40A is set by the caller, not summed from the five amounts
                        /// above.
                        /// </summary>
                        public long TotAmtDisallUs40A { get; set; }
                    }
                    /// <summary>
                    /// Holds one AmtUs43B child of type AmtUs43BNowAllJson. AmtDisall43BJson below
                    /// uses the same property name with a different type, and the two JSON objects
                    /// differ only by SumPayaleLoanBrToFinComp.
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
                            public long RailwayAsstsPyble { get; set; }
                            public long TotAmtUs43b { get; set; }
                        }
                    }
                    public class AmtDisall43BJson
                    {
                        public AmtUs43BJson AmtUs43B { get; set; }
                        public class AmtUs43BJson
                        {
                            public long TaxDutyCesAmt { get; set; }
                            public long ContToEmpPFSFGF { get; set; }
                            public long EmpBonusComm { get; set; }
                            public long IntPayaleToFI { get; set; }
                            /// <summary>
                            /// This is the one member AmtUs43BJson has beyond AmtUs43BNowAllJson.
                            /// Like the other longs, it is written even at 0.
                            /// </summary>
                            public long SumPayaleLoanBrToFinComp { get; set; }
                            public long IntPayaleToFISchBank { get; set; }
                            public long LeaveEncashPayable { get; set; }
                            public long RailwayAsstsPyble { get; set; }
                            public long TotAmtUs43b { get; set; }
                        }
                    }
                    /// <summary>
                    /// Wraps a single ExciseCustomsVAT object whose type is nested in PARTA_PLJson,
                    /// so this class depends on that type staying there under that name.
                    /// </summary>
                    public class AmtExciseCustomsVATOutstandingJson
                    {
                        public PARTA_PLJson.ExciseCustomsVATJson ExciseCustomsVAT { get; set; }
                    }
                }
            }
        }
    }
}
