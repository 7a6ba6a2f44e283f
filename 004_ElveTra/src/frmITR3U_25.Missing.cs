// Members that frmITR3U_25's files name and that no file of this part (nor a form of the same return in
// another year) holds: the handlers are empty, the jobs report that their code is missing, the controls
// are declared so that the view creates them.
namespace ElveTra
{
    public partial class frmITR3U_25
    {
        // Called in this form; no file of the part holds its body.
        private dynamic ImportLTCG23<T0>(ref T0 a0)
        {
            TPITRMod1.JobNotInPart("frmITR3U_25.ImportLTCG23");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic ImportScheduleCYLA<T0>(ref T0 a0)
        {
            TPITRMod1.JobNotInPart("frmITR3U_25.ImportScheduleCYLA");
            return false;
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtFirstName_TextChanged(object sender, global::System.EventArgs e)
        {
        }
    }
}
