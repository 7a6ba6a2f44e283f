using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        private System.Data.DataTable dtLTCG_2a;
        private System.Data.DataTable dtLTCG_DeemedInc;
        private System.Data.DataTable dtLTCG_Improve;
        private System.Data.DataTable dtLTCG_Land;
        private System.Data.DataTable dtLTCG_LandDed;
    }
}
