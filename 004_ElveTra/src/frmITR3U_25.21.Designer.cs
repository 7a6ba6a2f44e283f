using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        internal virtual TextBox txtITRUTotIncPartBTI
        {
            get
            {
                return _txtITRUTotIncPartBTI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUTotIncPartBTI = value;
            }
        }

        internal virtual TextBox txtITRUBP
        {
            get
            {
                return _txtITRUBP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtITRUSal_TextChanged;
                var withBlock = _txtITRUBP;
                if (withBlock != null)
                    withBlock.TextChanged -= value2;
                _txtITRUBP = value;
                withBlock = _txtITRUBP;
                if (withBlock != null)
                    withBlock.TextChanged += value2;
            }
        }

        internal virtual Label Label571
        {
            get
            {
                return _Label571;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label571 = value;
            }
        }

        internal virtual Label Label572
        {
            get
            {
                return _Label572;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label572 = value;
            }
        }

        internal virtual TextBox txtITRUAmtRefundable
        {
            get
            {
                return _txtITRUAmtRefundable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtITRUAmtPayable_TextChanged;
                var withBlock = _txtITRUAmtRefundable;
                if (withBlock != null)
                    withBlock.TextChanged -= value2;
                _txtITRUAmtRefundable = value;
                withBlock = _txtITRUAmtRefundable;
                if (withBlock != null)
                    withBlock.TextChanged += value2;
            }
        }

        internal virtual TextBox txtITRUSal
        {
            get
            {
                return _txtITRUSal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtITRUSal_TextChanged;
                var withBlock = _txtITRUSal;
                if (withBlock != null)
                    withBlock.TextChanged -= value2;
                _txtITRUSal = value;
                withBlock = _txtITRUSal;
                if (withBlock != null)
                    withBlock.TextChanged += value2;
            }
        }

        internal virtual Label Label573
        {
            get
            {
                return _Label573;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label573 = value;
            }
        }

        internal virtual Label Label574
        {
            get
            {
                return _Label574;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label574 = value;
            }
        }

        internal virtual Label Label575
        {
            get
            {
                return _Label575;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label575 = value;
            }
        }

        internal virtual Label Label576
        {
            get
            {
                return _Label576;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label576 = value;
            }
        }

        internal virtual Label Label577
        {
            get
            {
                return _Label577;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label577 = value;
            }
        }

        internal virtual Label Label578
        {
            get
            {
                return _Label578;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label578 = value;
            }
        }

        internal virtual Label Label579
        {
            get
            {
                return _Label579;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label579 = value;
            }
        }

        internal virtual Label Label580
        {
            get
            {
                return _Label580;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label580 = value;
            }
        }

        internal virtual Label Label581
        {
            get
            {
                return _Label581;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label581 = value;
            }
        }

        internal virtual Label Label582
        {
            get
            {
                return _Label582;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label582 = value;
            }
        }

        internal virtual Label Label558
        {
            get
            {
                return _Label558;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label558 = value;
            }
        }

        private void frmITR3_FormClosing(object sender, FormClosingEventArgs e)
        {
            var clsReturnFile = new clsReturnFile();
            clsReturnFile.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        private void frmITR3_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
            {
                PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F6)
            {
                PicGenerateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F7)
            {
                picValidateXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F10)
            {
                PicImportXML_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
            else if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
            }
        }

        private void bwAck_DoWork(object sender, DoWorkEventArgs e)
        {
            PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
        }

        private void FillITRDetails(string strMode)
        {
            string strAY = (TPITRMod1.strAY ?? "").Replace("\\", "\\\\").Replace("'", "''");
            switch (strMode ?? "")
            {
                case "Saved":
                    {
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='Sal_89A'";
                        dtSal_89A = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='LTCG_2dDed'";
                        dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='LTCG_2a'";
                        dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='LTCG_Improve'";
                        dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='LTCG_10dDed'";
                        dtLTCG_10dDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='LTCG_DeemedInc'";
                        dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='LTCG_Land'";
                        dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='LTCG_LandDed'";
                        dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='STCG_DeemedCG'";
                        dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='STCG_6FDed'";
                        dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='STCG_2a'";
                        dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='STCG_LandDed'";
                        dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='STCG_Land'";
                        dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);

                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='PL_TR_OOR'";
                        dtPL_TR_OOR = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='PL_TR_ODE'";
                        dtPL_TR_ODE = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='PL_AOI'";
                        dtPL_AOI = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='PL_OthEx'";
                        dtPL_OthEx = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='PL_BadD'";
                        dtPL_BadD = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='PL_OthBadD'";
                        dtPL_OthBadD = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='PL_44AE'";
                        dtPL_44AE = Connect.GetTable(TPITRMod1.strsql);

                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='BP_Exempt'";
                        dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='BP_IncCredited'";
                        dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);

                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-3' and Description='ESOP'";
                        dtESOP = Connect.GetTable(TPITRMod1.strsql);
                        break;
                    }

                default:
                    {
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + strAY + "' and ITRType='ITR-3'";
                        dtLTCG_2dDed = Connect.GetTable(TPITRMod1.strsql);
                        dtLTCG_10dDed = dtLTCG_2dDed.Copy();
                        dtLTCG_Improve = dtLTCG_2dDed.Copy();
                        dtLTCG_DeemedInc = dtLTCG_2dDed.Copy();
                        dtLTCG_Land = dtLTCG_2dDed.Copy();
                        dtLTCG_LandDed = dtLTCG_2dDed.Copy();
                        dtLTCG_2a = dtLTCG_2dDed.Copy();
                        dtSTCG_DeemedCG = dtLTCG_2dDed.Copy();
                        dtSTCG_6FDed = dtLTCG_2dDed.Copy();
                        dtSTCG_LandDed = dtLTCG_2dDed.Copy();
                        dtSTCG_Land = dtLTCG_2dDed.Copy();
                        dtSTCG_2a = dtLTCG_2dDed.Copy();

                        dtPL_TR_OOR = dtLTCG_2dDed.Copy();
                        dtPL_TR_ODE = dtLTCG_2dDed.Copy();
                        dtPL_AOI = dtLTCG_2dDed.Copy();
                        dtPL_OthEx = dtLTCG_2dDed.Copy();
                        dtPL_BadD = dtLTCG_2dDed.Copy();
                        dtPL_OthBadD = dtLTCG_2dDed.Copy();
                        dtPL_44AE = dtLTCG_2dDed.Copy();

                        dtBP_Exempt = dtLTCG_2dDed.Copy();
                        dtBP_IncCredited = dtLTCG_2dDed.Copy();
                        dtSal_89A = dtLTCG_2dDed.Copy();
                        dtESOP = dtLTCG_2dDed.Copy();
                        break;
                    }
            }
        }
    }
}
