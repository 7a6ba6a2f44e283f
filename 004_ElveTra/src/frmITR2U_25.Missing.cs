// Members that frmITR2U_25's files name and that no file of this part (nor a form of the same return in
// another year) holds: the handlers are empty, the jobs report that their code is missing, the controls
// are declared so that the view creates them.
namespace ElveTra
{
    public partial class frmITR2U_25
    {
        // Called in this form; no file of the part holds its body.
        private dynamic CheckJsonFileForValidation(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.CheckJsonFileForValidation");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillAMT_AMTC(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.FillAMT_AMTC");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillDeductionDetails(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.FillDeductionDetails");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillExemptIncome(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.FillExemptIncome");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillOtherSchedule(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.FillOtherSchedule");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillScheduleCG(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.FillScheduleCG");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillScheduleCYLA_BFLA_CFL(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.FillScheduleCYLA_BFLA_CFL");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillScheduleSI(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.FillScheduleSI");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillTaxDetails(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.FillTaxDetails");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic GenerateJson(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.GenerateJson");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic ImportSchedule80G_80GGA<T0>(ref T0 a0)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.ImportSchedule80G_80GGA");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic ImportScheduleAL<T0>(ref T0 a0)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.ImportScheduleAL");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic ImportScheduleCGFor23<T0>(ref T0 a0)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.ImportScheduleCGFor23");
            return false;
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void PicNonEReturnAckno_Click(object sender, global::System.EventArgs e)
        {
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordPopulation(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR2U_25.WordPopulation");
            return false;
        }

        private bool blnDoNotRoundChallan;

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprCGDeduction115F_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprCGDeduction54F_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprSTCG2_ComboCloseUp(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txt80CAllowable_TextChanged(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txt80CAmt_TextChanged(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtSTCGSpecialRateIndiaDTAA_TextChanged(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtTotalDeduction54_TextChanged(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void txtTotalElgDonation_TextChanged(object sender, global::System.EventArgs e)
        {
        }
    }
}
