/*
 * Imports a return-filing result from ReturnFileDetails.xml in the startup folder. The file is
 * read as KeyName/KeyValue rows and then deleted. When the data has a positive assessee number and
 * a non-blank AY, the matching ReturnFile and ReturnInfo or ReturnInfo25 rows are replaced, using
 * the shared TPITRMod1 SQL string, Connect.RunSql, and the shared connection cnTPIT. Finally it
 * ensures a ReturnAck folder exists and moves a file from the Downloads path into DBPath's
 * e-Return Ack folder.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Runtime.CompilerServices;
using System.Threading;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public class clsReturnFile
	{
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		public void ReadFile(string strFileNo)
		{
			long assesseeNo = 0L;
			string startupPath = Application.StartupPath;
			DataSet dataSet = new DataSet();
			// Dir returns an empty string when no match exists, so without the XML file the method
			// does nothing at all.
			if (Operators.CompareString(FileSystem.Dir(startupPath + "\\ReturnFileDetails.xml", FileAttribute.Normal), "", false) != 0)
			{
				string filename = startupPath + "\\ReturnFileDetails.xml";
				dataSet.ReadXml(filename);
				// Only the first table is read. The file is deleted right after loading, so each
				// file is imported once.
				DataTable dataTable = dataSet.Tables[0];
				dataSet = null;
				File.Delete(startupPath + "\\ReturnFileDetails.xml");
				string assessmentYear = "";
				string filedOn = "";
				string itr = "";
				string returnType = "";
				string retSec = "";
				string ackNo = "";
				string status = "";
				string receiptDate = "";
				// The row count goes into a checked short, so a table with more than 32768 rows
				// throws an overflow exception.
				short lastRow = checked((short)(dataTable.Rows.Count - 1));
				for (short rowIndex = 0; rowIndex <= lastRow; rowIndex++)
				{
					// Key matching is case-sensitive, so keys must be exactly "FilledOn" and
					// "status". Unknown keys are ignored, and a repeated key overwrites the
					// earlier value.
					string keyName = dataTable.Rows[rowIndex]["KeyName"].ToString();
					switch (keyName)
					{
						case "AssesseeNo":
							// Val reads a leading number, so "12ab" gives 12 and text with no
							// number gives 0. A 0 skips the database update below.
							assesseeNo = checked((long)Math.Round(Conversion.Val(dataTable.Rows[rowIndex]["KeyValue"].ToString())));
							break;
						case "AY":
							assessmentYear = dataTable.Rows[rowIndex]["KeyValue"].ToString();
							break;
						case "FilledOn":
							filedOn = dataTable.Rows[rowIndex]["KeyValue"].ToString();
							break;
						case "ITR":
							itr = dataTable.Rows[rowIndex]["KeyValue"].ToString();
							break;
						case "Type":
							returnType = dataTable.Rows[rowIndex]["KeyValue"].ToString();
							break;
						case "AckNo":
							ackNo = dataTable.Rows[rowIndex]["KeyValue"].ToString();
							break;
						case "status":
							status = dataTable.Rows[rowIndex]["KeyValue"].ToString();
							break;
						case "RetSec":
							retSec = dataTable.Rows[rowIndex]["KeyValue"].ToString();
							break;
						case "ReceiptDate":
							receiptDate = dataTable.Rows[rowIndex]["KeyValue"].ToString();
							break;
					}
				}
				// Both conditions are evaluated here, because & does not short-circuit.
				if (assesseeNo > 0L & Operators.CompareString(Strings.Trim(assessmentYear), "", false) != 0)
				{
					// Doubling single quotes keeps these values intact when they are concatenated
					// into the literal SQL strings below.
					string safeAY = assessmentYear.Replace("'", "''");
					string safeITR = itr.Replace("'", "''");
					string safeType = returnType.Replace("'", "''");
					// Deleting first leaves a single ReturnFile row for each assessee and AY, with
					// a fixed status text.
					TPITRMod1.strsql = "Delete from ReturnFile where AssesseeNo=" + assesseeNo.ToString() + " and AY='" + safeAY + "'";
					Connect.RunSql(TPITRMod1.strsql);
					TPITRMod1.strsql = "insert into ReturnFile values(" + assesseeNo.ToString() + ",'" + safeAY + "','e-Return Filed')";
					Connect.RunSql(TPITRMod1.strsql);
					// The table is chosen by the global strAY, not by the AY read from the file.
					// The comparison is ordinal, so "2025-26" also selects ReturnInfo25.
					if (Operators.CompareString(TPITRMod1.strAY, "2024-25", false) >= 0)
					{
						TPITRMod1.strsql = "Delete from ReturnInfo25 where AssesseeNo=" + assesseeNo.ToString() + " and AY='" + safeAY + "' and ITR='" + safeITR + "' and Type='" + safeType + "'";
					}
					else
					{
						TPITRMod1.strsql = "Delete from ReturnInfo where AssesseeNo=" + assesseeNo.ToString() + " and AY='" + safeAY + "' and ITR='" + safeITR + "' and Type='" + safeType + "'";
					}
					Connect.RunSql(TPITRMod1.strsql);
					// ExecuteNonQuery needs an open connection. The shared connection is closed
					// again after the insert.
					if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
					{
						TPITRMod1.cnTPIT.Open();
					}
					if (Operators.CompareString(TPITRMod1.strAY, "2024-25", false) >= 0)
					{
						TPITRMod1.strsql =
						    "Insert Into ReturnInfo25 (AssesseeNo,AY,FilledOn,ITR,Type,AckNo,status,RetFileSec,ReceiptDate,WithinDueDate,Temp)values(@AssesseeNo,@AY,@FilledOn,@ITR,@Type,@AckNo,@status,@RetFileSec,ReceiptDate,@WithinDueDate,@Temp)";
					}
					else
					{
						TPITRMod1.strsql =
						    "Insert Into ReturnInfo (AssesseeNo,AY,FilledOn,ITR,Type,AckNo,status,RetFileSec)values(@AssesseeNo,@AY,@FilledOn,@ITR,@Type,@AckNo,@status,@RetFileSec)";
					}
					SqlCommand sqlCommand = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
					sqlCommand.Parameters.AddWithValue("@AssesseeNo", assesseeNo.ToString());
					sqlCommand.Parameters.AddWithValue("@AY", assessmentYear);
					sqlCommand.Parameters.AddWithValue("@FilledOn", filedOn);
					sqlCommand.Parameters.AddWithValue("@ITR", itr);
					sqlCommand.Parameters.AddWithValue("@Type", returnType);
					sqlCommand.Parameters.AddWithValue("@AckNo", ackNo);
					sqlCommand.Parameters.AddWithValue("@status", status);
					sqlCommand.Parameters.AddWithValue("@RetFileSec", retSec);
					sqlCommand.Parameters.AddWithValue("@ReceiptDate", receiptDate);
					sqlCommand.ExecuteNonQuery();
					TPITRMod1.cnTPIT.Close();
				}
				if (!Directory.Exists(Application.StartupPath + "\\ReturnAck"))
				{
					Directory.CreateDirectory(Application.StartupPath + "\\ReturnAck");
				}
				// The Downloads path is derived by text replacement on the Favorites folder path.
				string downloadsPath =
				    Environment.GetFolderPath(Environment.SpecialFolder.Favorites).Replace("Favorites", "Downloads");
				if (File.Exists(downloadsPath))
				{
					// The target name uses the global intAssesseeNo and strAY, for example "12
					// 2024-25 F1.pdf". Trimming happens before ".pdf" is appended.
					string path = Strings.Trim(TPITRMod1.DBPath + "\\e-Return Ack\\" + TPITRMod1.intAssesseeNo.ToString() + " " + TPITRMod1.strAY.ToString() + " " + Strings.Trim(strFileNo)) + ".pdf";
					File.Move(downloadsPath, path);
					// If the source still exists after the move, the code waits one second and
					// then deletes it.
					if (File.Exists(downloadsPath))
					{
						Thread.Sleep(1000);
						File.Delete(downloadsPath);
					}
				}
			}
		}
	}
}
