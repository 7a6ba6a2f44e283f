/*
 * Defines data-only classes that Newtonsoft.Json writes and reads: a block of long amounts and a
 * nested OthIncome group. OthIncome holds more long amounts and an optional list of named extra
 * amounts. None of these classes does any arithmetic, so every value comes out exactly as the
 * caller set it.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR5MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class PARTA_PLJson
                {
                    public class CreditsToPLJson
                    {
                        public long GrossProfitTrnsfFrmTrdAcc { get; set; }
                        public OthIncomeJson OthIncome { get; set; }
                        /// <summary>
                        /// This is a stored number, not a computed one. Nothing here adds
                        /// GrossProfitTrnsfFrmTrdAcc and OthIncome into it, so a total that
                        /// disagrees with its parts is written unchanged.
                        /// </summary>
                        public long TotCreditsToPL { get; set; }

                        public class OthIncomeJson
                        {
                            public long RentInc { get; set; }
                            public long Comissions { get; set; }
                            public long Dividends { get; set; }
                            public long InterestInc { get; set; }
                            public long ProfitOnSaleFixedAsset { get; set; }
                            public long ProfitOnInvChrSTT { get; set; }
                            public long ProfitOnOthInv { get; set; }
                            public long ProfitOnCurrFluct { get; set; }
                            public long ProfitOnCnvInvntryToCapAsst { get; set; }
                            public long ProfitOnAgriIncome { get; set; }

                            /// <summary>
                            /// The list is left out of the JSON when it is null, but an empty list
                            /// is still written as [].
                            /// </summary>
                            [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                            public List<OtherIncDtlsJson> OtherIncDtls { get; set; }
                            public long MiscOthIncome { get; set; }
                            /// <summary>
                            /// TotOthIncome is a plain stored amount, so adding or removing
                            /// OtherIncDtls entries does not change it.
                            /// </summary>
                            public long TotOthIncome { get; set; }

                            public class OtherIncDtlsJson
                            {
                                public string NatureOfIncome { get; set; }
                                public long Amount { get; set; }
                            }
                        }
                    }
                }
            }
        }
    }
}
