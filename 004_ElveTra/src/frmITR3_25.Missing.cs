// Members that frmITR3_25's files name and that no file of this part (nor a form of the same return in
// another year) holds: the handlers are empty, the jobs report that their code is missing, the controls
// are declared so that the view creates them.
namespace ElveTra
{
    public partial class frmITR3_25
    {
        // Called in this form; no file of the part holds its body.
        private dynamic CheckJsonFileForValidation(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.CheckJsonFileForValidation");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillAMT_AMTC(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.FillAMT_AMTC");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillDeductionDetails(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.FillDeductionDetails");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillExemptIncome(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.FillExemptIncome");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillOtherSchedule(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.FillOtherSchedule");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillScheduleCG(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.FillScheduleCG");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillScheduleSalary_HP_OS(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.FillScheduleSalary_HP_OS");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillSchedule_SI_SPI_IP(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.FillSchedule_SI_SPI_IP");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillTaxDetails(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.FillTaxDetails");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillfromDataBase(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.FillfromDataBase");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic GenerateJSon(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.GenerateJSon");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic ImportLTCG23<T0>(ref T0 a0)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.ImportLTCG23");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordITRV_Preview(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.WordITRV_Preview");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordPopulation(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR3_25.WordPopulation");
            return false;
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void frmITR3_Load(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprBusinessActivity_SubEditorOpening(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprCGDeduction115F_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprCGDeduction54F_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprManu_Ac_Ind_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtPartBDeductionAllowable_TextChanged(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtPartBDeduction_TextChanged(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtTotalDeduction54_TextChanged(object sender, global::System.EventArgs e)
        {
        }
    }
}
