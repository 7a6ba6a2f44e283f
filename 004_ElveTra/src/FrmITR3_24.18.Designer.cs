using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        private void FillITRDetails(string strMode)
        {
            string strAYSql = (TPITRMod1.strAY ?? "").Replace("\\", "\\\\").Replace("'", "''");
            if (Operators.CompareString(strMode, "Saved", false) == 0)
            {
                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='Sal_89A'";
                this.dtSal_89A = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='LTCG_2dDed'";
                this.dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='LTCG_2a'";
                this.dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='LTCG_Improve'";
                this.dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='LTCG_10dDed'";
                this.dtLTCG_10dDed = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='LTCG_DeemedInc'";
                this.dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='LTCG_Land'";
                this.dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='LTCG_LandDed'";
                this.dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='STCG_DeemedCG'";
                this.dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='STCG_6FDed'";
                this.dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='STCG_2a'";
                this.dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='STCG_LandDed'";
                this.dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='STCG_Land'";
                this.dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='PL_TR_OOR'";
                this.dtPL_TR_OOR = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='PL_TR_ODE'";
                this.dtPL_TR_ODE = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='PL_AOI'";
                this.dtPL_AOI = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='PL_OthEx'";
                this.dtPL_OthEx = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='PL_BadD'";
                this.dtPL_BadD = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='PL_OthBadD'";
                this.dtPL_OthBadD = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='PL_44AE'";
                this.dtPL_44AE = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='BP_Exempt'";
                this.dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='BP_IncCredited'";
                this.dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);

                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strAYSql + "' and ITRType='ITR-3' and Description='ESOP'";
                this.dtESOP = Connect.GetTable(TPITRMod1.strsql);
            }
            else
            {
                TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + strAYSql + "' and ITRType='ITR-3'";
                this.dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);
                this.dtLTCG_10dDed = this.dtLTCG_2dDed.Copy();
                this.dtLTCG_Improve = this.dtLTCG_2dDed.Copy();
                this.dtLTCG_DeemedInc = this.dtLTCG_2dDed.Copy();
                this.dtLTCG_Land = this.dtLTCG_2dDed.Copy();
                this.dtLTCG_LandDed = this.dtLTCG_2dDed.Copy();
                this.dtLTCG_2a = this.dtLTCG_2dDed.Copy();
                this.dtSTCG_DeemedCG = this.dtLTCG_2dDed.Copy();
                this.dtSTCG_6FDed = this.dtLTCG_2dDed.Copy();
                this.dtSTCG_LandDed = this.dtLTCG_2dDed.Copy();
                this.dtSTCG_Land = this.dtLTCG_2dDed.Copy();
                this.dtSTCG_2a = this.dtLTCG_2dDed.Copy();
                this.dtPL_TR_OOR = this.dtLTCG_2dDed.Copy();
                this.dtPL_TR_ODE = this.dtLTCG_2dDed.Copy();
                this.dtPL_AOI = this.dtLTCG_2dDed.Copy();
                this.dtPL_OthEx = this.dtLTCG_2dDed.Copy();
                this.dtPL_BadD = this.dtLTCG_2dDed.Copy();
                this.dtPL_OthBadD = this.dtLTCG_2dDed.Copy();
                this.dtPL_44AE = this.dtLTCG_2dDed.Copy();
                this.dtBP_Exempt = this.dtLTCG_2dDed.Copy();
                this.dtBP_IncCredited = this.dtLTCG_2dDed.Copy();
                this.dtSal_89A = this.dtLTCG_2dDed.Copy();
                this.dtESOP = this.dtLTCG_2dDed.Copy();
            }
        }
    }
}
