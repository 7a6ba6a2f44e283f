using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using OpenQA.Selenium.Chrome;
using System.Resources;
using System.Data.SqlClient;
using OpenQA.Selenium;
using System.Data.Odbc;
using MySql.Data.MySqlClient;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;
using DataTable = System.Data.DataTable;
using Button = System.Windows.Forms.Button;
using GroupBox = System.Windows.Forms.GroupBox;
using Label = System.Windows.Forms.Label;
using Screen = System.Windows.Forms.Screen;
using TextBox = System.Windows.Forms.TextBox;
using System.Security.Cryptography;


namespace ElveTra
{
    public partial class frmITR3_24 : Form
    {
        public void SaveITRDetailsMySQL() 
        {

            TPITRMod1.strsql = ("Delete from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + MySqlHelper.EscapeString(TPITRMod1.strAY ?? "") + "' and ITRType='ITR-3'");
            Connect.RunSql(TPITRMod1.strsql);


            for (i = 0; i <= (dtLTCG_2dDed.Rows.Count - 1); i += 1)
            {
                //Table 1 - Insert
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_2dDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_2dDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_2dDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_2dDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_2dDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_2dDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();

            }



            for (i = 0; i <= (dtLTCG_10dDed.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_10dDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_10dDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_10dDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_10dDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_10dDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_10dDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();

            }



            for (i = 0; i <= (dtSTCG_6FDed.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_6FDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtSTCG_6FDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtSTCG_6FDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtSTCG_6FDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtSTCG_6FDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtSTCG_6FDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();

            }


            for (i = 0; i <= (dtSTCG_LandDed.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtSTCG_LandDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtSTCG_LandDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtSTCG_LandDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtSTCG_LandDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtSTCG_LandDed.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtSTCG_LandDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();

            }


            for (i = 0; i <= (dtLTCG_LandDed.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,col3,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@col3,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_LandDed.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_LandDed.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_LandDed.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_LandDed.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_LandDed.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtLTCG_LandDed.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_LandDed.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();

            }


            for (i = 0; i <= (dtLTCG_DeemedInc.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_DeemedInc.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_DeemedInc.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_DeemedInc.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_DeemedInc.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_DeemedInc.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtLTCG_DeemedInc.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", dtLTCG_DeemedInc.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", dtLTCG_DeemedInc.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", dtLTCG_DeemedInc.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_DeemedInc.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();

            }


            for (i = 0; i <= (dtSTCG_DeemedCG.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_DeemedCG.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtSTCG_DeemedCG.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtSTCG_DeemedCG.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtSTCG_DeemedCG.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtSTCG_DeemedCG.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtSTCG_DeemedCG.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", dtSTCG_DeemedCG.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", dtSTCG_DeemedCG.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", dtSTCG_DeemedCG.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtSTCG_DeemedCG.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }



            for (i = 0; i <= (dtLTCG_Land.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_Land.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtLTCG_Land.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtLTCG_Land.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtLTCG_Land.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtLTCG_Land.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtLTCG_Land.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", dtLTCG_Land.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", dtLTCG_Land.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", dtLTCG_Land.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("Col7", dtLTCG_Land.Rows[i]["Col7"].ToString());
                cmd.Parameters.AddWithValue("Col8", dtLTCG_Land.Rows[i]["Col8"].ToString());
                cmd.Parameters.AddWithValue("Col9", dtLTCG_Land.Rows[i]["Col9"].ToString());
                cmd.Parameters.AddWithValue("Col10", dtLTCG_Land.Rows[i]["Col10"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_Land.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }


            for (i = 0; i <= (dtSTCG_Land.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtSTCG_Land.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtSTCG_Land.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtSTCG_Land.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtSTCG_Land.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtSTCG_Land.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtSTCG_Land.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", dtSTCG_Land.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", dtSTCG_Land.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", dtSTCG_Land.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("Col7", dtSTCG_Land.Rows[i]["Col7"].ToString());
                cmd.Parameters.AddWithValue("Col8", dtSTCG_Land.Rows[i]["Col8"].ToString());
                cmd.Parameters.AddWithValue("Col9", dtSTCG_Land.Rows[i]["Col9"].ToString());
                cmd.Parameters.AddWithValue("Col10", dtSTCG_Land.Rows[i]["Col10"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtSTCG_Land.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }




            // P&L Table 
            for (i = 0; i <= (dtPL_TR_OOR.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_TR_OOR.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_TR_OOR.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_TR_OOR.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_TR_OOR.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_TR_OOR.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_TR_OOR.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }




            for (i = 0; i <= (dtPL_TR_ODE.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_TR_ODE.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_TR_ODE.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_TR_ODE.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_TR_ODE.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_TR_ODE.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_TR_ODE.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }


            for (i = 0; i <= (dtPL_AOI.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_AOI.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_AOI.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_AOI.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_AOI.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_AOI.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_AOI.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }



            for (i = 0; i <= (dtPL_OthEx.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_OthEx.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_OthEx.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_OthEx.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_OthEx.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_OthEx.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_OthEx.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }



            for (i = 0; i <= (dtPL_BadD.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_BadD.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_BadD.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_BadD.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_BadD.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_BadD.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_BadD.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }



            for (i = 0; i <= (dtBP_Exempt.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtBP_Exempt.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtBP_Exempt.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtBP_Exempt.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtBP_Exempt.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtBP_Exempt.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtBP_Exempt.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }


            for (i = 0; i <= (dtBP_IncCredited.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtBP_IncCredited.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtBP_IncCredited.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtBP_IncCredited.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtBP_IncCredited.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtBP_IncCredited.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtBP_IncCredited.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }



            for (i = 0; i <= (dtPL_OthBadD.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_OthBadD.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_OthBadD.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_OthBadD.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_OthBadD.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_OthBadD.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtPL_OthBadD.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", dtPL_OthBadD.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", dtPL_OthBadD.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", dtPL_OthBadD.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("Col7", dtPL_OthBadD.Rows[i]["Col7"].ToString());
                cmd.Parameters.AddWithValue("Col8", dtPL_OthBadD.Rows[i]["Col8"].ToString());
                cmd.Parameters.AddWithValue("Col9", dtPL_OthBadD.Rows[i]["Col9"].ToString());
                cmd.Parameters.AddWithValue("Col10", dtPL_OthBadD.Rows[i]["Col10"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_OthBadD.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }


            for (i = 0; i <= (dtPL_44AE.Rows.Count - 1); i += 1)
            {
                TPITRMod1.strsql = ("Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)");
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand cmd = new MySqlCommand
                {
                    CommandText = TPITRMod1.strsql,
                    Connection = TPITRMod1.cnTPITMysql
                };
                cmd.Parameters.AddWithValue("AssesseeNo", dtPL_44AE.Rows[i]["AssesseeNo"].ToString());
                cmd.Parameters.AddWithValue("AY", dtPL_44AE.Rows[i]["AY"].ToString());
                cmd.Parameters.AddWithValue("Description", dtPL_44AE.Rows[i]["Description"].ToString());
                cmd.Parameters.AddWithValue("Col1", dtPL_44AE.Rows[i]["Col1"].ToString());
                cmd.Parameters.AddWithValue("Col2", dtPL_44AE.Rows[i]["Col2"].ToString());
                cmd.Parameters.AddWithValue("Col3", dtPL_44AE.Rows[i]["Col3"].ToString());
                cmd.Parameters.AddWithValue("Col4", dtPL_44AE.Rows[i]["Col4"].ToString());
                cmd.Parameters.AddWithValue("Col5", dtPL_44AE.Rows[i]["Col5"].ToString());
                cmd.Parameters.AddWithValue("Col6", dtPL_44AE.Rows[i]["Col6"].ToString());
                cmd.Parameters.AddWithValue("Col7", dtPL_44AE.Rows[i]["Col7"].ToString());
                cmd.Parameters.AddWithValue("Col8", dtPL_44AE.Rows[i]["Col8"].ToString());
                cmd.Parameters.AddWithValue("Col9", dtPL_44AE.Rows[i]["Col9"].ToString());
                cmd.Parameters.AddWithValue("Col10", dtPL_44AE.Rows[i]["Col10"].ToString());
                cmd.Parameters.AddWithValue("ITRType", dtPL_44AE.Rows[i]["ITRType"].ToString());
                cmd.ExecuteNonQuery();
            }


        }
    }
}
