using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        private void SaveITRDetailsSQL()
        {
            TPITRMod1.strsql = "Delete from IT_TablePrint where AssesseeNo=@AssesseeNo and AY=@AY and ITRType='ITR-3'";
            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
            {
                TPITRMod1.cnTPIT.Open();
            }
            System.Data.SqlClient.SqlCommand cmdDelete = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
            cmdDelete.Parameters.AddWithValue("AssesseeNo", TPITRMod1.intAssesseeNo.ToString());
            cmdDelete.Parameters.AddWithValue("AY", (object)TPITRMod1.strAY ?? DBNull.Value);
            cmdDelete.ExecuteNonQuery();

            for (i = 0; i <= dtLTCG_2dDed.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_2dDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_2dDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_2dDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_2dDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_2dDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_2dDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }

            for (i = 0; i <= dtLTCG_10dDed.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd1 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd1.Parameters.AddWithValue("AssesseeNo", dtLTCG_10dDed.Rows[i]["AssesseeNo"].ToString());
                cmd1.Parameters.AddWithValue("AY", dtLTCG_10dDed.Rows[i]["AY"].ToString());
                cmd1.Parameters.AddWithValue("Description", dtLTCG_10dDed.Rows[i]["Description"].ToString());
                cmd1.Parameters.AddWithValue("Col1", dtLTCG_10dDed.Rows[i]["Col1"].ToString());
                cmd1.Parameters.AddWithValue("Col2", dtLTCG_10dDed.Rows[i]["Col2"].ToString());
                cmd1.Parameters.AddWithValue("ITRType", dtLTCG_10dDed.Rows[i]["ITRType"].ToString());
                cmd1.ExecuteNonQuery();
            }

            for (i = 0; i <= dtSTCG_6FDed.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd2 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd2.Parameters.AddWithValue("AssesseeNo", dtSTCG_6FDed.Rows[i]["AssesseeNo"].ToString());
                cmd2.Parameters.AddWithValue("AY", dtSTCG_6FDed.Rows[i]["AY"].ToString());
                cmd2.Parameters.AddWithValue("Description", dtSTCG_6FDed.Rows[i]["Description"].ToString());
                cmd2.Parameters.AddWithValue("Col1", dtSTCG_6FDed.Rows[i]["Col1"].ToString());
                cmd2.Parameters.AddWithValue("Col2", dtSTCG_6FDed.Rows[i]["Col2"].ToString());
                cmd2.Parameters.AddWithValue("ITRType", dtSTCG_6FDed.Rows[i]["ITRType"].ToString());
                cmd2.ExecuteNonQuery();
            }

            for (i = 0; i <= dtSTCG_LandDed.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd3 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd3.Parameters.AddWithValue("AssesseeNo", dtSTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                cmd3.Parameters.AddWithValue("AY", dtSTCG_LandDed.Rows[i]["AY"].ToString());
                cmd3.Parameters.AddWithValue("Description", dtSTCG_LandDed.Rows[i]["Description"].ToString());
                cmd3.Parameters.AddWithValue("Col1", dtSTCG_LandDed.Rows[i]["Col1"].ToString());
                cmd3.Parameters.AddWithValue("Col2", dtSTCG_LandDed.Rows[i]["Col2"].ToString());
                cmd3.Parameters.AddWithValue("Col3", dtSTCG_LandDed.Rows[i]["Col3"].ToString());
                cmd3.Parameters.AddWithValue("ITRType", dtSTCG_LandDed.Rows[i]["ITRType"].ToString());
                cmd3.ExecuteNonQuery();
            }

            for (i = 0; i <= dtLTCG_LandDed.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@col3,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd4 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd4.Parameters.AddWithValue("AssesseeNo", dtLTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                cmd4.Parameters.AddWithValue("AY", dtLTCG_LandDed.Rows[i]["AY"].ToString());
                cmd4.Parameters.AddWithValue("Description", dtLTCG_LandDed.Rows[i]["Description"].ToString());
                cmd4.Parameters.AddWithValue("Col1", dtLTCG_LandDed.Rows[i]["Col1"].ToString());
                cmd4.Parameters.AddWithValue("Col2", dtLTCG_LandDed.Rows[i]["Col2"].ToString());
                cmd4.Parameters.AddWithValue("Col3", dtLTCG_LandDed.Rows[i]["Col2"].ToString());
                cmd4.Parameters.AddWithValue("ITRType", dtLTCG_LandDed.Rows[i]["ITRType"].ToString());
                cmd4.ExecuteNonQuery();
            }

            for (i = 0; i <= dtLTCG_DeemedInc.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd5 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd5.Parameters.AddWithValue("AssesseeNo", dtLTCG_DeemedInc.Rows[i]["AssesseeNo"].ToString());
                cmd5.Parameters.AddWithValue("AY", dtLTCG_DeemedInc.Rows[i]["AY"].ToString());
                cmd5.Parameters.AddWithValue("Description", dtLTCG_DeemedInc.Rows[i]["Description"].ToString());
                cmd5.Parameters.AddWithValue("Col1", dtLTCG_DeemedInc.Rows[i]["Col1"].ToString());
                cmd5.Parameters.AddWithValue("Col2", dtLTCG_DeemedInc.Rows[i]["Col2"].ToString());
                cmd5.Parameters.AddWithValue("Col3", dtLTCG_DeemedInc.Rows[i]["Col3"].ToString());
                cmd5.Parameters.AddWithValue("Col4", dtLTCG_DeemedInc.Rows[i]["Col4"].ToString());
                cmd5.Parameters.AddWithValue("Col5", dtLTCG_DeemedInc.Rows[i]["Col5"].ToString());
                cmd5.Parameters.AddWithValue("Col6", dtLTCG_DeemedInc.Rows[i]["Col6"].ToString());
                cmd5.Parameters.AddWithValue("ITRType", dtLTCG_DeemedInc.Rows[i]["ITRType"].ToString());
                cmd5.ExecuteNonQuery();
            }

            for (i = 0; i <= dtSTCG_DeemedCG.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd6 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd6.Parameters.AddWithValue("AssesseeNo", dtSTCG_DeemedCG.Rows[i]["AssesseeNo"].ToString());
                cmd6.Parameters.AddWithValue("AY", dtSTCG_DeemedCG.Rows[i]["AY"].ToString());
                cmd6.Parameters.AddWithValue("Description", dtSTCG_DeemedCG.Rows[i]["Description"].ToString());
                cmd6.Parameters.AddWithValue("Col1", dtSTCG_DeemedCG.Rows[i]["Col1"].ToString());
                cmd6.Parameters.AddWithValue("Col2", dtSTCG_DeemedCG.Rows[i]["Col2"].ToString());
                cmd6.Parameters.AddWithValue("Col3", dtSTCG_DeemedCG.Rows[i]["Col3"].ToString());
                cmd6.Parameters.AddWithValue("Col4", dtSTCG_DeemedCG.Rows[i]["Col4"].ToString());
                cmd6.Parameters.AddWithValue("Col5", dtSTCG_DeemedCG.Rows[i]["Col5"].ToString());
                cmd6.Parameters.AddWithValue("Col6", dtSTCG_DeemedCG.Rows[i]["Col6"].ToString());
                cmd6.Parameters.AddWithValue("ITRType", dtSTCG_DeemedCG.Rows[i]["ITRType"].ToString());
                cmd6.ExecuteNonQuery();
            }

            for (i = 0; i <= dtLTCG_Land.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd7 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd7.Parameters.AddWithValue("AssesseeNo", dtLTCG_Land.Rows[i]["AssesseeNo"].ToString());
                cmd7.Parameters.AddWithValue("AY", dtLTCG_Land.Rows[i]["AY"].ToString());
                cmd7.Parameters.AddWithValue("Description", dtLTCG_Land.Rows[i]["Description"].ToString());
                cmd7.Parameters.AddWithValue("Col1", dtLTCG_Land.Rows[i]["Col1"].ToString());
                cmd7.Parameters.AddWithValue("Col2", dtLTCG_Land.Rows[i]["Col2"].ToString());
                cmd7.Parameters.AddWithValue("Col3", dtLTCG_Land.Rows[i]["Col3"].ToString());
                cmd7.Parameters.AddWithValue("Col4", dtLTCG_Land.Rows[i]["Col4"].ToString());
                cmd7.Parameters.AddWithValue("Col5", dtLTCG_Land.Rows[i]["Col5"].ToString());
                cmd7.Parameters.AddWithValue("Col6", dtLTCG_Land.Rows[i]["Col6"].ToString());
                cmd7.Parameters.AddWithValue("Col7", dtLTCG_Land.Rows[i]["Col7"].ToString());
                cmd7.Parameters.AddWithValue("Col8", dtLTCG_Land.Rows[i]["Col8"].ToString());
                cmd7.Parameters.AddWithValue("Col9", dtLTCG_Land.Rows[i]["Col9"].ToString());
                cmd7.Parameters.AddWithValue("Col10", dtLTCG_Land.Rows[i]["Col10"].ToString());
                cmd7.Parameters.AddWithValue("ITRType", dtLTCG_Land.Rows[i]["ITRType"].ToString());
                cmd7.ExecuteNonQuery();
            }

            for (i = 0; i <= dtSTCG_Land.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd8 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd8.Parameters.AddWithValue("AssesseeNo", dtSTCG_Land.Rows[i]["AssesseeNo"].ToString());
                cmd8.Parameters.AddWithValue("AY", dtSTCG_Land.Rows[i]["AY"].ToString());
                cmd8.Parameters.AddWithValue("Description", dtSTCG_Land.Rows[i]["Description"].ToString());
                cmd8.Parameters.AddWithValue("Col1", dtSTCG_Land.Rows[i]["Col1"].ToString());
                cmd8.Parameters.AddWithValue("Col2", dtSTCG_Land.Rows[i]["Col2"].ToString());
                cmd8.Parameters.AddWithValue("Col3", dtSTCG_Land.Rows[i]["Col3"].ToString());
                cmd8.Parameters.AddWithValue("Col4", dtSTCG_Land.Rows[i]["Col4"].ToString());
                cmd8.Parameters.AddWithValue("Col5", dtSTCG_Land.Rows[i]["Col5"].ToString());
                cmd8.Parameters.AddWithValue("Col6", dtSTCG_Land.Rows[i]["Col6"].ToString());
                cmd8.Parameters.AddWithValue("Col7", dtSTCG_Land.Rows[i]["Col7"].ToString());
                cmd8.Parameters.AddWithValue("Col8", dtSTCG_Land.Rows[i]["Col8"].ToString());
                cmd8.Parameters.AddWithValue("Col9", dtSTCG_Land.Rows[i]["Col9"].ToString());
                cmd8.Parameters.AddWithValue("Col10", dtSTCG_Land.Rows[i]["Col10"].ToString());
                cmd8.Parameters.AddWithValue("ITRType", dtSTCG_Land.Rows[i]["ITRType"].ToString());
                cmd8.ExecuteNonQuery();
            }

            for (i = 0; i <= dtPL_TR_OOR.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd9 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd9.Parameters.AddWithValue("AssesseeNo", dtPL_TR_OOR.Rows[i]["AssesseeNo"].ToString());
                cmd9.Parameters.AddWithValue("AY", dtPL_TR_OOR.Rows[i]["AY"].ToString());
                cmd9.Parameters.AddWithValue("Description", dtPL_TR_OOR.Rows[i]["Description"].ToString());
                cmd9.Parameters.AddWithValue("Col1", dtPL_TR_OOR.Rows[i]["Col1"].ToString());
                cmd9.Parameters.AddWithValue("Col2", dtPL_TR_OOR.Rows[i]["Col2"].ToString());
                cmd9.Parameters.AddWithValue("ITRType", dtPL_TR_OOR.Rows[i]["ITRType"].ToString());
                cmd9.ExecuteNonQuery();
            }

            for (i = 0; i <= dtPL_TR_ODE.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd10 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd10.Parameters.AddWithValue("AssesseeNo", dtPL_TR_ODE.Rows[i]["AssesseeNo"].ToString());
                cmd10.Parameters.AddWithValue("AY", dtPL_TR_ODE.Rows[i]["AY"].ToString());
                cmd10.Parameters.AddWithValue("Description", dtPL_TR_ODE.Rows[i]["Description"].ToString());
                cmd10.Parameters.AddWithValue("Col1", dtPL_TR_ODE.Rows[i]["Col1"].ToString());
                cmd10.Parameters.AddWithValue("Col2", dtPL_TR_ODE.Rows[i]["Col2"].ToString());
                cmd10.Parameters.AddWithValue("ITRType", dtPL_TR_ODE.Rows[i]["ITRType"].ToString());
                cmd10.ExecuteNonQuery();
            }

            for (i = 0; i <= dtPL_AOI.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd11 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd11.Parameters.AddWithValue("AssesseeNo", dtPL_AOI.Rows[i]["AssesseeNo"].ToString());
                cmd11.Parameters.AddWithValue("AY", dtPL_AOI.Rows[i]["AY"].ToString());
                cmd11.Parameters.AddWithValue("Description", dtPL_AOI.Rows[i]["Description"].ToString());
                cmd11.Parameters.AddWithValue("Col1", dtPL_AOI.Rows[i]["Col1"].ToString());
                cmd11.Parameters.AddWithValue("Col2", dtPL_AOI.Rows[i]["Col2"].ToString());
                cmd11.Parameters.AddWithValue("ITRType", dtPL_AOI.Rows[i]["ITRType"].ToString());
                cmd11.ExecuteNonQuery();
            }

            for (i = 0; i <= dtPL_OthEx.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd12 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd12.Parameters.AddWithValue("AssesseeNo", dtPL_OthEx.Rows[i]["AssesseeNo"].ToString());
                cmd12.Parameters.AddWithValue("AY", dtPL_OthEx.Rows[i]["AY"].ToString());
                cmd12.Parameters.AddWithValue("Description", dtPL_OthEx.Rows[i]["Description"].ToString());
                cmd12.Parameters.AddWithValue("Col1", dtPL_OthEx.Rows[i]["Col1"].ToString());
                cmd12.Parameters.AddWithValue("Col2", dtPL_OthEx.Rows[i]["Col2"].ToString());
                cmd12.Parameters.AddWithValue("ITRType", dtPL_OthEx.Rows[i]["ITRType"].ToString());
                cmd12.ExecuteNonQuery();
            }

            for (i = 0; i <= dtPL_BadD.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd13 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd13.Parameters.AddWithValue("AssesseeNo", dtPL_BadD.Rows[i]["AssesseeNo"].ToString());
                cmd13.Parameters.AddWithValue("AY", dtPL_BadD.Rows[i]["AY"].ToString());
                cmd13.Parameters.AddWithValue("Description", dtPL_BadD.Rows[i]["Description"].ToString());
                cmd13.Parameters.AddWithValue("Col1", dtPL_BadD.Rows[i]["Col1"].ToString());
                cmd13.Parameters.AddWithValue("Col2", dtPL_BadD.Rows[i]["Col2"].ToString());
                cmd13.Parameters.AddWithValue("ITRType", dtPL_BadD.Rows[i]["ITRType"].ToString());
                cmd13.ExecuteNonQuery();
            }

            for (i = 0; i <= dtBP_Exempt.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd14 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd14.Parameters.AddWithValue("AssesseeNo", dtBP_Exempt.Rows[i]["AssesseeNo"].ToString());
                cmd14.Parameters.AddWithValue("AY", dtBP_Exempt.Rows[i]["AY"].ToString());
                cmd14.Parameters.AddWithValue("Description", dtBP_Exempt.Rows[i]["Description"].ToString());
                cmd14.Parameters.AddWithValue("Col1", dtBP_Exempt.Rows[i]["Col1"].ToString());
                cmd14.Parameters.AddWithValue("Col2", dtBP_Exempt.Rows[i]["Col2"].ToString());
                cmd14.Parameters.AddWithValue("ITRType", dtBP_Exempt.Rows[i]["ITRType"].ToString());
                cmd14.ExecuteNonQuery();
            }

            for (i = 0; i <= dtBP_IncCredited.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd15 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd15.Parameters.AddWithValue("AssesseeNo", dtBP_IncCredited.Rows[i]["AssesseeNo"].ToString());
                cmd15.Parameters.AddWithValue("AY", dtBP_IncCredited.Rows[i]["AY"].ToString());
                cmd15.Parameters.AddWithValue("Description", dtBP_IncCredited.Rows[i]["Description"].ToString());
                cmd15.Parameters.AddWithValue("Col1", dtBP_IncCredited.Rows[i]["Col1"].ToString());
                cmd15.Parameters.AddWithValue("Col2", dtBP_IncCredited.Rows[i]["Col2"].ToString());
                cmd15.Parameters.AddWithValue("ITRType", dtBP_IncCredited.Rows[i]["ITRType"].ToString());
                cmd15.ExecuteNonQuery();
            }

            for (i = 0; i <= dtPL_OthBadD.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd16 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd16.Parameters.AddWithValue("AssesseeNo", dtPL_OthBadD.Rows[i]["AssesseeNo"].ToString());
                cmd16.Parameters.AddWithValue("AY", dtPL_OthBadD.Rows[i]["AY"].ToString());
                cmd16.Parameters.AddWithValue("Description", dtPL_OthBadD.Rows[i]["Description"].ToString());
                cmd16.Parameters.AddWithValue("Col1", dtPL_OthBadD.Rows[i]["Col1"].ToString());
                cmd16.Parameters.AddWithValue("Col2", dtPL_OthBadD.Rows[i]["Col2"].ToString());
                cmd16.Parameters.AddWithValue("Col3", dtPL_OthBadD.Rows[i]["Col3"].ToString());
                cmd16.Parameters.AddWithValue("Col4", dtPL_OthBadD.Rows[i]["Col4"].ToString());
                cmd16.Parameters.AddWithValue("Col5", dtPL_OthBadD.Rows[i]["Col5"].ToString());
                cmd16.Parameters.AddWithValue("Col6", dtPL_OthBadD.Rows[i]["Col6"].ToString());
                cmd16.Parameters.AddWithValue("Col7", dtPL_OthBadD.Rows[i]["Col7"].ToString());
                cmd16.Parameters.AddWithValue("Col8", dtPL_OthBadD.Rows[i]["Col8"].ToString());
                cmd16.Parameters.AddWithValue("Col9", dtPL_OthBadD.Rows[i]["Col9"].ToString());
                cmd16.Parameters.AddWithValue("Col10", dtPL_OthBadD.Rows[i]["Col10"].ToString());
                cmd16.Parameters.AddWithValue("ITRType", dtPL_OthBadD.Rows[i]["ITRType"].ToString());
                cmd16.ExecuteNonQuery();
            }

            for (i = 0; i <= dtPL_44AE.Rows.Count - 1; i = unchecked(i + 1))
            {
                TPITRMod1.strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)";
                if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand cmd17 = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                cmd17.Parameters.AddWithValue("AssesseeNo", dtPL_44AE.Rows[i]["AssesseeNo"].ToString());
                cmd17.Parameters.AddWithValue("AY", dtPL_44AE.Rows[i]["AY"].ToString());
                cmd17.Parameters.AddWithValue("Description", dtPL_44AE.Rows[i]["Description"].ToString());
                cmd17.Parameters.AddWithValue("Col1", dtPL_44AE.Rows[i]["Col1"].ToString());
                cmd17.Parameters.AddWithValue("Col2", dtPL_44AE.Rows[i]["Col2"].ToString());
                cmd17.Parameters.AddWithValue("Col3", dtPL_44AE.Rows[i]["Col3"].ToString());
                cmd17.Parameters.AddWithValue("Col4", dtPL_44AE.Rows[i]["Col4"].ToString());
                cmd17.Parameters.AddWithValue("Col5", dtPL_44AE.Rows[i]["Col5"].ToString());
                cmd17.Parameters.AddWithValue("Col6", dtPL_44AE.Rows[i]["Col6"].ToString());
                cmd17.Parameters.AddWithValue("Col7", dtPL_44AE.Rows[i]["Col7"].ToString());
                cmd17.Parameters.AddWithValue("Col8", dtPL_44AE.Rows[i]["Col8"].ToString());
                cmd17.Parameters.AddWithValue("Col9", dtPL_44AE.Rows[i]["Col9"].ToString());
                cmd17.Parameters.AddWithValue("Col10", dtPL_44AE.Rows[i]["Col10"].ToString());
                cmd17.Parameters.AddWithValue("ITRType", dtPL_44AE.Rows[i]["ITRType"].ToString());
                cmd17.ExecuteNonQuery();
            }
        }
    }
}
