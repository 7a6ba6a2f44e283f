// Members that frmITR6U_24's files name and that no file of this part (nor a form of the same return in
// another year) holds: the handlers are empty, the jobs report that their code is missing, the controls
// are declared so that the view creates them.
namespace ElveTra
{
    public partial class frmITR6U_24
    {
        // Called in this form; no file of the part holds its body.
        private dynamic CheckJsonFileForValidation(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.CheckJsonFileForValidation");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillFromDataBase(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.FillFromDataBase");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic FillHoldingStatus_NatureOfCompany(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.FillHoldingStatus_NatureOfCompany");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic GenerateJson(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.GenerateJson");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic ImportJSon(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.ImportJSon");
            return false;
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void Label363_Click(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void PicFillFrmComputation_MouseLeave(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void PicImportJson_MouseLeave(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void PicPreview_MouseLeave(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void PicSave_MouseLeave(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void PicUploadReturn_MouseLeave(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void PicValidateData_MouseLeave(object sender, global::System.EventArgs e)
        {
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateIAS_BS_PL<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateIAS_BS_PL");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWord80GA_GB_GC_GD<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWord80GA_GB_GC_GD");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWord80IA_VIA<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWord80IA_VIA");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordBP<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordBP");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordBS<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordBS");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordCG<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordCG");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordDPM_DEP<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordDPM_DEP");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordOI<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordOI");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordOS_CYLA_BFLA_CFL_UD<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordOS_CYLA_BFLA_CFL_UD");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordPI<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordPI");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordPL<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordPL");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordQDByProduct<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordQDByProduct");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordQDRawMaterial<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordQDRawMaterial");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordQDTrading<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordQDTrading");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordSI_ICDS_EI_GST_FD<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordSI_ICDS_EI_GST_FD");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordSchDDT_BBS_FSI_TR_PTI_FA_GST_FD<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordSchDDT_BBS_FSI_TR_PTI_FA_GST_FD");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWordSchHP<T0,T1,T2,T3>(ref T0 a0, ref T1 a1, ref T2 a2, ref T3 a3)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWordSchHP");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic PopulateWord_MAT<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.PopulateWord_MAT");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic Populate_OL<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.Populate_OL");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordITRV_Preview(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.WordITRV_Preview");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic WordPopulation(params object[] args)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.WordPopulation");
            return false;
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void btnClose_Click(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void btnSave_Click(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void frmITR6_Load(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void lblDITLogin_Click(object sender, global::System.EventArgs e)
        {
        }

        // Called in this form; no file of the part holds its body.
        private dynamic populateword_AL1_Al2<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.populateword_AL1_Al2");
            return false;
        }

        // Called in this form; no file of the part holds its body.
        private dynamic populateword_SH1_SH2<T0,T1,T2>(ref T0 a0, ref T1 a1, ref T2 a2)
        {
            TPITRMod1.JobNotInPart("frmITR6U_24.populateword_SH1_SH2");
            return false;
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprAdvanceTax_Enter(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprAdvanceTax_Leave(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprBSAsset_ButtonClicked(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprBSAsset_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprBSLiability_ButtonClicked(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprBSLiability_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprBusinessActivity_SubEditorOpening(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprFrnCompImmediatePrntCompDtls_Enter(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprFrnCompImmediatePrntCompDtls_Leave(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprFrnCompUltimatePrntCompDtls_Enter(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprFrnCompUltimatePrntCompDtls_Leave(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprIASDetails_Advance(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprIASDetails_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprIndPL_ButtonClicked(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprIndPL_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprKeyPersons_ComboCloseUp(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprKeyPersons_Enter(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprKeyPersons_Leave(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprOL_ButtonClicked(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprOL_Change(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void sprOwnership_MouseDown(object sender, global::System.EventArgs e)
        {
        }

        // Named by the control's property (or a call) in this form; no file of the part holds its body.
        private void spr_Trading_Ind_Change(object sender, global::System.EventArgs e)
        {
        }
    }
}
