// Members that frmITR7_26's files name and that no file of this part (nor a form of the same return in
// another year) holds: the handlers are empty, the jobs report that their code is missing, the controls
// are declared so that the view creates them.
namespace ElveTra
{
    public partial class frmITR7_26
    {
        // Called in this form; no file of the part holds its body.
        private dynamic CheckJsonForValidation(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.CheckJsonForValidation");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillFromDataBase(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.FillFromDataBase");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic GenerateJson(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.GenerateJson");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic GeneratePartA_GEN1<T0>(ref T0 a0)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.GeneratePartA_GEN1");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic GenerteScheduleCG<T0>(ref T0 a0)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.GenerteScheduleCG");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic ImportScheduleBTI_BTII<T0>(ref T0 a0)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.ImportScheduleBTI_BTII");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic ImportSchedule_TR1_FA<T0>(ref T0 a0)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.ImportSchedule_TR1_FA");
            return false;
        }

        internal global::System.Windows.Forms.TabPage TabPage15;

        // Called in this form; no file of the part holds its body.
        private dynamic Word115TD_BTI_BTII<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.Word115TD_BTI_BTII");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordBS<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.WordBS");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordCG_OS_OA_BP<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.WordCG_OS_OA_BP");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordCYLA_PTI_SI<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.WordCYLA_PTI_SI");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordEC_IE<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.WordEC_IE");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordFA<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.WordFA");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordFSI_TR_SH_BA<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.WordFSI_TR_SH_BA");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordITRV_Preview(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.WordITRV_Preview");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordIT_TDS_TCS<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.WordIT_TDS_TCS");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordI_J_K<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.WordI_J_K");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordLA_ET_VC_AI_ER<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.WordLA_ET_VC_AI_ER");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordPI<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.WordPI");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordVerification<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR7_26.WordVerification");
            return false;
        }

        internal global::System.Windows.Forms.ComboBox cboPartnerInFirmFlg;

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void frmITR7_Load(object sender, global::System.EventArgs e)
        {
        }

        internal global::FarPoint.Win.Spread.FpSpread sprDtlsEquityShareEndPrvYr;

        internal global::FarPoint.Win.Spread.FpSpread sprDtlsSHEndPreviousYearUC;

        internal global::FarPoint.Win.Spread.SheetView sprFirm_Sheet1;

        internal global::FarPoint.Win.Spread.FpSpread sprSHDtlsAnyTimePrevYearUC;

        internal global::FarPoint.Win.Spread.FpSpread sprSchITR2FA3;

        internal global::FarPoint.Win.Spread.FpSpread sprSchITR2FA4;

        internal global::FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1;

        internal global::FarPoint.Win.Spread.FpSpread sprSchKPartB;

        internal global::FarPoint.Win.Spread.FpSpread sprSchduleIE3;

        internal global::FarPoint.Win.Spread.FpSpread sprSchduleIE4;

        internal global::FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1;

        internal global::System.Windows.Forms.TextBox txtHPArrears;
    }
}
