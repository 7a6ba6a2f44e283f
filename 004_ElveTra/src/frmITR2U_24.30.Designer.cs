#pragma warning disable 1591

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
    
    }
}
#pragma warning restore 1591
