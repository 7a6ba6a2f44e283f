// Members that frmITR4_25's files name and that no file of this part (nor a form of the same return in
// another year) holds: the handlers are empty, the jobs report that their code is missing, the controls
// are declared so that the view creates them.
namespace ElveTra
{
    public partial class frmITR4_25
    {
        // Called in this form; no file of the part holds its body.
        private dynamic WordITRV_Preview(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR4_25.WordITRV_Preview");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordPopulation(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR4_25.WordPopulation");
            return false;
        }
    }
}
