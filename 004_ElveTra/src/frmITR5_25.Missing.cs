// Members that frmITR5_25's files name and that no file of this part (nor a form of the same return in
// another year) holds: the handlers are empty, the jobs report that their code is missing, the controls
// are declared so that the view creates them.
namespace ElveTra
{
    public partial class frmITR5_25
    {
        // Called in this form; no file of the part holds its body.
        private dynamic CheckXMLFileForValidation(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR5_25.CheckXMLFileForValidation");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillAMTC(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR5_25.FillAMTC");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillBalanceSheet(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR5_25.FillBalanceSheet");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillScheduleCG(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR5_25.FillScheduleCG");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillScheduleHP(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR5_25.FillScheduleHP");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillTaxDetails_SI(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR5_25.FillTaxDetails_SI");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic GenerateJson(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR5_25.GenerateJson");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic ImportScheduleCFL<T0>(ref T0 a0)
        {
            TPITRMod1.JobNotInPart("frmITR5_25.ImportScheduleCFL");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic ImportScheduleUD_10A_10AA<T0>(ref T0 a0)
        {
            TPITRMod1.JobNotInPart("frmITR5_25.ImportScheduleUD_10A_10AA");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordITRV_Preview(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR5_25.WordITRV_Preview");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordPopulation(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR5_25.WordPopulation");
            return false;
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void frmITR5_Load(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprManu_Ac_Ind_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprSchITR2FAE_ComboCloseUp(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtTotIncDTAAppl_TextChanged(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtTotIncDTANotAppl_TextChanged(object sender, global::System.EventArgs e)
        {
        }
    }
}
