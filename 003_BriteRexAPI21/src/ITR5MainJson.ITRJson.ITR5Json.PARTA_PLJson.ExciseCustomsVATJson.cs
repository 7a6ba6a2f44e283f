/*
 * Defines a group of long duty and tax amounts that both PARTA_OIJSon's outstanding-duty child and
 * DebitsToPLJson's RatesTaxesPaysJson serialize. Any property added, removed or renamed here shows
 * up in both JSON objects.
 */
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
                    public class ExciseCustomsVATJson
                    {
                        public long UnionExciseDuty { get; set; }
                        public long ServiceTax { get; set; }
                        public long VATorSaleTax { get; set; }
                        public long Cess { get; set; }
                        public long CentralGoodServiceTax { get; set; }
                        public long StateGoodServiceTax { get; set; }
                        public long IntegratedGoodServiceTax { get; set; }
                        public long UnionTerrGoodServiceTax { get; set; }
                        public long OthDutyTaxCess { get; set; }
                        /// <summary>
                        /// TotExciseCustomsVAT is a stored number. Nothing here sums the nine
                        /// amounts above into it.
                        /// </summary>
                        public long TotExciseCustomsVAT { get; set; }
                    }
                }
            }
        }
    }
}
