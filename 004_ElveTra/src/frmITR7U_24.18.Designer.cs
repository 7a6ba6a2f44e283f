using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Linq;
using ElvaTec;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {

        private void FillITRDetails(string strMode)
        {
            switch (strMode ?? "")
            {
                case "Saved":
                    {
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='ER_Expenses'";
                        dtER_Expenses = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='ER_OthInc'";
                        dtER_OthInc = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='EC_CapitalExp'";
                        dtEC_CapitalExp = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='EC_OthInc'";
                        dtEC_OthInc = Connect.GetTable(TPITRMod1.strsql);

                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='AI_OthInc'";
                        dtAI_OthInc = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='BS_OthRes'";
                        dtBS_OthRes = Connect.GetTable(TPITRMod1.strsql);

                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-3' and Description='STCG_DeemedCG'";
                        dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='STCG_6FDed'";
                        dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='STCG_2a'";
                        dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='STCG_LandDed'";
                        dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='STCG_Land'";
                        dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='STCG_2a'";
                        dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);

                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='LTCG_2dDed'";
                        dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='LTCG_2a'";
                        dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='LTCG_Improve'";
                        dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='LTCG_10dDed'";
                        dtLTCG_10dDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='LTCG_DeemedInc'";
                        dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='LTCG_Land'";
                        dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='LTCG_LandDed'";
                        dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);

                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='BP_Exempt'";
                        dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='BP_Exempt'";
                        dtBP_Expendebited = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7' and Description='BP_Exempt'";
                        dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);
                        break;
                    }

                default:
                    {
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-7'";
                        dtER_Expenses = Connect.GetTable(TPITRMod1.strsql);
                        dtER_OthInc = dtER_Expenses.Copy();
                        dtEC_CapitalExp = dtER_Expenses.Copy();
                        dtEC_OthInc = dtER_Expenses.Copy();
                        dtAI_OthInc = dtER_Expenses.Copy();
                        dtBS_OthRes = dtER_Expenses.Copy();
                        dtSTCG_DeemedCG = dtER_Expenses.Copy();
                        dtSTCG_6FDed = dtER_Expenses.Copy();
                        dtSTCG_LandDed = dtER_Expenses.Copy();
                        dtSTCG_Land = dtER_Expenses.Copy();
                        dtSTCG_2a = dtER_Expenses.Copy();
                        dtBP_Exempt = dtER_Expenses.Copy();
                        dtLTCG_10dDed = dtER_Expenses.Copy();
                        dtLTCG_LandDed = dtER_Expenses.Copy();
                        dtLTCG_Land = dtER_Expenses.Copy();
                        dtLTCG_DeemedInc = dtER_Expenses.Copy();
                        dtLTCG_Improve = dtER_Expenses.Copy();
                        dtLTCG_2dDed = dtER_Expenses.Copy();
                        dtLTCG_2a = dtER_Expenses.Copy();
                        dtBP_IncCredited = dtER_Expenses.Copy();
                        dtBP_Exempt = dtER_Expenses.Copy();
                        dtBP_Expendebited = dtER_Expenses.Copy();
                        break;
                    }
            }
        }
    }
}
