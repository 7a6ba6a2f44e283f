/*
 * Shapes quantity records for Json.NET in two branches. The trading branch holds one list, and the
 * manufacturing branch holds two lists, RawMaterial and FinishrByProd. All three lists use the
 * same QuantitDetJson entries. Either top-level branch is dropped from the output when null, so
 * leaving one unset removes its key entirely.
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
                public partial class PARTA_QDJson
                {
                    /// <summary>
                    /// When TradingConcern is null, its key is absent. When it is set but its
                    /// QuantitDet list is null, the list is written as null, because the list has
                    /// no Ignore attribute.
                    /// </summary>
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public TradingconcernJSon TradingConcern { get; set; }
                    [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                    public ManfactrconcernJSon ManfactrConcern { get; set; }

                    public class TradingconcernJSon
                    {
                        public List<QuantitDetJson> QuantitDet { get; set; }
                    }
                    /// <summary>
                    /// RawMaterial and FinishrByProd carry no Ignore attribute. Once
                    /// ManfactrConcern is set, whichever of them is unset is written as null rather
                    /// than omitted.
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
                    public partial class QuantitDetJson
                    {
                        public string ItemName { get; set; }
                        public string UnitOfMeasure { get; set; }
                        public long OpeningStock { get; set; }
                        public long PurchaseQty { get; set; }
                        public long PrevYrConsum { get; set; }
                    }
                }
            }
        }
    }
}
