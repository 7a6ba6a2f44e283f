/*
 * Declares the JSON shape for business-operation details: a flag, nature-of-business entries, a
 * branch count, the accounting method and closing-stock valuation, all serialized by
 * Newtonsoft.Json with no logic of their own.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7_23MainJson
    {
        public partial class ITR7Json
        {
            public class ScheduleOAJson
            {
                public string IncUnHeadBPFlag { get; set; } // Optional : YesNoType
                /// <summary>
                /// A null NatOfBus list is left out of the output; an empty list is still written
                /// as an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NatOfBusJson> NatOfBus { get; set; }
                public class NatOfBusJson
                {
                    /// <summary>
                    /// The setter accepts any list, so the occurrence limits in the trailing
                    /// comment are not checked here.
                    /// </summary>
                    public List<NatureOfBusinessJson> NatureOfBusiness { get; set; } // maxOccurs 5 minOccurs 1 
                    public class NatureOfBusinessJson
                    {
                        public string Code { get; set; } // NatureOfBusinessCodeType
                        public string TradeName1 { get; set; } // StringMaxLength100Type
                    }
                }
                /// <summary>
                /// An int, so it is always written, as 0 when never set, even though the field is
                /// optional.
                /// </summary>
                public int NumberOfBranches { get; set; }// Optional : NumberOfBranchesType
                //Mode Of Acc Employed          
                public string MethodOfAcct { get; set; }// Mandatory : MethodOfAcctTypeEnum
                public string ChangeInAcctMethFlg { get; set; }// Mandatory : YesNoType
                public long ProfDeviatDueAcctMeth { get; set; }// Optional : AmountType
                /// <summary>
                /// Without an Ignore attribute, a null valuation block is written as null under
                /// default settings.
                /// </summary>
                public MethodOfValClgStkJson MethodOfValClgStk { get; set; }// Optional : Sch_OA_ValuationOfClosingStockOfBusinessType
                public class MethodOfValClgStkJson
                {
                    public string ValRawMaterial { get; set; }// ValuationMethodTypeEnum
                    public string ValFinishedGoods { get; set; }// ValuationMethodTypeEnum
                    public string ChngStockValMetFlg { get; set; }// Sch_OA_ChngStockValMetFlgEnum
                    public long EffectOnPL { get; set; }// PositiveAmountType
                }
            }
        }
    }
}
