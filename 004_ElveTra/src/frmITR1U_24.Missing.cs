// Members that frmITR1U_24's files name and that no file of this part (nor a form of the same return in
// another year) holds: the handlers are empty, the jobs report that their code is missing, the controls
// are declared so that the view creates them.
namespace ElveTra
{
    public partial class frmITR1U_24
    {
        // Called in this form; no file of the part holds its body.
        private dynamic FillFromDataBase(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR1U_24.FillFromDataBase");
            return false;
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void ITR1_Load(object sender, global::System.EventArgs e)
        {
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordPopulation(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR1U_24.WordPopulation");
            return false;
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void frmITR1U_FormClosing(object sender, global::System.EventArgs e)
        {
        }
    }
}
