// Members that frmITR6_Oth's files name and that no file of this part (nor a form of the same return in
// another year) holds: the handlers are empty, the jobs report that their code is missing, the controls
// are declared so that the view creates them.
namespace ElveTra
{
    public partial class frmITR6_Oth
    {
        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void btnSave_Click(object sender, global::System.EventArgs e)
        {
        }
    }
}
