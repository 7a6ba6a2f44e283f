/*
 * Declares two enums with default zero-based values, one for income kinds and one for quarter
 * periods.
 */
namespace DradaRio
{
    /// <summary>
    /// Members number 0 to 17 in declaration order, so reordering them shifts stored numeric
    /// values.
    /// </summary>
    public enum IncomeNameTypes
    {
        IncomeChargeableAtNormalRate,
        RegularIncome,
        PresumptiveIncome,
        STCGOtherAppRate,
        Dividend,
        STCG15Perent,
        STCG20Percent,
        LTCGNormal10Percent,
        LTCGNormal12Point5Percent,
        LTCG112A10Percent,
        LTCG112A12Point5Percent,
        LTCG20Percent,
        STCG30Percent,
        WinningReceipt,
        Income115BBC,
        IncomeMaxMarginalRate,
        Other30Percent,
        NA
    }

    /// <summary>
    /// The fourth quarter has two members, and ALL takes value 5.
    /// </summary>
    public enum QuarterType
    {
        Q1Upto15Jun,
        Q2Upto15Sep,
        Q3Upto15Dec,
        Q4Upto15Mar,
        Q4From16To31Mar,
        ALL
    }
}
