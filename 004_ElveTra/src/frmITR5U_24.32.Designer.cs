namespace ElveTra
{
    partial class frmITR5U_24
    {
    }
}
