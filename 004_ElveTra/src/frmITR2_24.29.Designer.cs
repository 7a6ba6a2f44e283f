using FarPoint.Win.Spread;

namespace ElveTra
{
    partial class frmITR2_24
    {
    }
}
