namespace ElveTra
{
    // The forms' default instances under the name some files call them by (frmX.Default, the form as
    // My.Forms holds it).
    public partial class frmITR1_25
    {
        internal static frmITR1_25 Default => My.MyProject.Forms.frmITR1_25;
    }

    public partial class frmITR2_25
    {
        internal static frmITR2_25 Default => My.MyProject.Forms.frmITR2_25;
    }

    public partial class frmITR4_25
    {
        internal static frmITR4_25 Default => My.MyProject.Forms.frmITR4_25;
    }
}
