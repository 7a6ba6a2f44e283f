/*
 * Validates a JSON file against a schema chosen from the form number and the assessment year held
 * in TPITRMod1.strAY. ITRSelection builds the schema path under the DITSchema folder of the
 * startup path, asks for a JSON file when none is passed, and hands both paths to
 * SchemaValidation. SchemaValidation reports success or writes the validator's errors to a log
 * file beside the JSON file. For license type "F", a successful run also advances a Revision
 * counter in the DatabaseVersion table, read through SQL Server or MySQL depending on
 * TPITRMod1.blnIsMySql.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data.SqlClient;
using System.IO;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra;

public class JsonValidationSW
{
	//Add the Schema validation on JSON
	private void SchemaValidation(string strJsonFilePath, string strSchemaPath)
	{
		JSonValidatorResponse jSonValidatorResponse = new JSonValidatorResponse();
		string json = File.ReadAllText(strJsonFilePath);
		jSonValidatorResponse = JsonValidator.ValidateITRJson(strSchemaPath, json);
		// Any log from an earlier run is deleted first, so a valid result leaves no old error list
		// beside the file.
		string path = Path.GetDirectoryName(strJsonFilePath) + "\\Validation Error.txt";
		if (File.Exists(path))
		{
			File.Delete(path);
		}
		json = null;
		int num = 0;
		if (!Information.IsNothing(jSonValidatorResponse) & jSonValidatorResponse.Valid)
		{
			TPITRMod1.ShowMessage("Valid Json File from DIT Json Validator.");
			if (Operators.CompareString(Strings.UCase(TPITRMod1.LicenseType), "F", TextCompare: false) == 0)
			{
				TPITRMod1.strsql = "Select * from DatabaseVersion";
				if (!TPITRMod1.blnIsMySql)
				{
					SqlDataReader reader = Connect.GetReader(TPITRMod1.strsql);
					if (reader.HasRows)
					{
						reader.Read();
						num = (int)Math.Round(Conversion.Val(reader["Revision"].ToString()));
					}
					reader.Close();
				}
				else
				{
					MySql.Data.MySqlClient.MySqlDataReader readerMysql = Connect.GetReaderMysql(TPITRMod1.strsql);
					if (readerMysql.HasRows)
					{
						readerMysql.Read();
						num = (int)Math.Round(Conversion.Val(readerMysql["Revision"].ToString()));
					}
					readerMysql.Close();
				}
				// A missing row or a Revision of 0 leaves num at 0, so nothing is updated and the
				// message shows 10. For example, Revision 3 is stored as 4 and the message shows 6
				// remaining.
				if (num >= 1)
				{
					num++;
					TPITRMod1.strsql = "Update DatabaseVersion set Revision=" + num;
					Connect.RunSql(TPITRMod1.strsql);
				}
				// Once the stored count passes 9, for example 9 becoming 10, the remaining-count
				// message is no longer shown.
				if (num <= 9)
				{
					TPITRMod1.ShowMessage("You have " + (10 - num) + "  Json Generation Instance of Demo / Free Version");
				}
			}
		}
		else
		{
			// Each error is written on its own line. The user may then open the log in Notepad
			// without the application waiting for it.
			using (StreamWriter streamWriter = new StreamWriter(path))
			{
				foreach (string error in jSonValidatorResponse.ErrorList)
				{
					streamWriter.WriteLine(error);
				}
				streamWriter.Flush();
				streamWriter.Close();
			}
			if (TPITRMod1.ShowDialogMSG("Errors Found during validation from Json Schema.  Please refer Error log File.") == DialogResult.Yes)
			{
				Interaction.Shell("notepad.exe " + path, AppWinStyle.MaximizedFocus, Wait: false, -1);
			}
		}
	}

	public void ITRSelection(string ITRNo, string myJson = "")
	{
		string strJsonName = "";
		string strYear;
		bool blnUpdatedReturn = true;
		// This is an ordinal comparison of "YYYY-YY" strings, so each branch catches its own year
		// and everything after it. For example, "2025-26" gives 2025.
		if (Operators.CompareString(TPITRMod1.strAY, "2026-27", TextCompare: false) >= 0)
		{
			strYear = "2026";
			blnUpdatedReturn = false;
		}
		else if (Operators.CompareString(TPITRMod1.strAY, "2025-26", TextCompare: false) >= 0)
		{
			strYear = "2025";
		}
		else if (Operators.CompareString(TPITRMod1.strAY, "2024-25", TextCompare: false) >= 0)
		{
			strYear = "2024";
		}
		else if (Operators.CompareString(TPITRMod1.strAY, "2023-24", TextCompare: false) >= 0)
		{
			strYear = "2023";
		}
		else if (Operators.CompareString(TPITRMod1.strAY, "2022-23", TextCompare: false) >= 0)
		{
			strYear = "2022";
		}
		else
		{
			strYear = "2021";
		}
		switch (ITRNo)
		{
			case "1":
			case "2":
			case "3":
			case "4":
			case "5":
			case "6":
			case "7":
				strJsonName = "ITR-" + ITRNo + "_" + strYear + ".json";
				break;
			case "1U":
			case "2U":
			case "3U":
			case "4U":
			case "5U":
			case "6U":
			case "7U":
				// From 2026 onward, "U" forms keep strJsonName empty, as does any ITRNo not listed
				// here.
				if (blnUpdatedReturn)
				{
					strJsonName = "ITR-" + ITRNo + "_" + strYear + ".json";
				}
				break;
		}
		string strSchemaPath = Application.StartupPath + "\\DITSchema\\" + strJsonName;
		// An empty myJson means the user is prompted for a file. Cancelling the dialog skips
		// validation entirely.
		if (Operators.CompareString(myJson, "", TextCompare: false) == 0)
		{
			OpenFileDialog openFileDialog = new OpenFileDialog();
			openFileDialog.DefaultExt = ".json";
			openFileDialog.Filter = "Json File (*.json)|*.json";
			if (openFileDialog.ShowDialog() != DialogResult.Cancel)
			{
				myJson = openFileDialog.FileName;
				SchemaValidation(myJson, strSchemaPath);
			}
		}
		else
		{
			SchemaValidation(myJson, strSchemaPath);
		}
	}
}
