/*
 * Saves the house-property part of an income-tax return for one assessee and assessment year,
 * reading the values straight from the open return form and writing them to the HPStandard,
 * HPOtherDetail, HPCownerDetails and HPTenantDetails tables. The ITR name picks the form: forms 1
 * and 4 give a single property from text boxes, while forms 2 and 3 give one property per sheet
 * column plus co-owner and tenant rows. Each table is refreshed by deleting the assessee's rows
 * for TPITRMod1.strAY and then inserting the current ones, so the delete must stay ahead of the
 * insert. Table rows go through Connect helpers that take the SQL left in the shared
 * TPITRMod1.strsql field. HPStandard inserts use a SqlCommand on cnTPIT or a MySqlCommand on
 * cnTPITMysql, chosen by TPITRMod1.blnIsMySql.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;
using MySql.Data.MySqlClient;

namespace ElveTra
{
	public partial class clsSaveData
	{
		/// <summary>
		/// Replaces the stored house-property rows for assessee lnAssNo in the current
		/// TPITRMod1.strAY with what the form for ITRName now shows. It returns without touching
		/// the database when that form's house income is zero.
		/// </summary>
		private void SaveHouseProperty2024(string ITRName, long lnAssNo)
		{
			// Shared loop index: a sheet column number in the property loops and a sheet row
			// number in the co-owner and tenant loops.
			int J;
			// Table2 and Table3 are declared here, outside the switch, because the form 2 and form
			// 3 cases each reuse one for both the co-owner and the tenant tables.
			DataTable Table2 = new DataTable();
			System.Data.DataRow Row2;
			DataTable Table3 = new DataTable();
			System.Data.DataRow Row3;


			// The SQL Server and MySQL branches write the same tables and columns and differ only
			// in the command class and connection object used for the HPStandard inserts.
			if (TPITRMod1.blnIsMySql == false)
			{
				// A null ITRName becomes "", which matches no case, so nothing is deleted or
				// written; any name other than "1" to "4" also falls through with no effect.
				switch (ITRName ?? "")
				{
					// Form 1 holds one property in plain text boxes, so exactly one HPStandard row
					// with SrNo 1 is written.
					case "1":
						// Conversion.Val gives 0 for empty or non-numeric text, so a blank income
						// box returns here too, and the rows saved earlier for this assessee and
						// year stay as they were.
						if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHouseIncome.Text) == 0)
						{
							return;
						}

						// Clearing this assessee's rows for the year first lets a re-save replace
						// the earlier data instead of adding a second copy.
						TPITRMod1.strsql = "Delete  FROM HPStandard " + "WHERE  AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);

						// The values are bound as named parameters below; every name in this
						// VALUES list must get a matching AddWithValue call before
						// ExecuteNonQuery.
						TPITRMod1.strsql = "insert into HPStandard " + "(AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)" + "values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)";


						// The shared connection is opened only if it is not already open, so
						// repeated saves reuse one open connection.
						if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
							TPITRMod1.cnTPIT.Open();
						SqlCommand oimport = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
						oimport.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
						oimport.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						// Form 1 has no property list, so the serial number is fixed at 1.
						oimport.Parameters.AddWithValue("SrNo", 1);
						oimport.Parameters.AddWithValue("PropertyType", "House");
						oimport.Parameters.AddWithValue("IsPropertyCoOwned", "False");
						// A combo text of exactly "Yes" marks the property as let out and stores
						// (PercentLetOut 1, PercentSO 0); any other text, including an empty one,
						// stores (0, 1) as self-occupied.
						if (ElveTra.My.MyProject.Forms.frmITR1_24.cboHPType.Text == "Yes")
						{
							oimport.Parameters.AddWithValue("PercentLetOut", 1);
							oimport.Parameters.AddWithValue("PercentSO", 0);
						}
						else
						{
							oimport.Parameters.AddWithValue("PercentLetOut", 0);
							oimport.Parameters.AddWithValue("PercentSO", 1);
						}
						// Conversion.Val reads only the leading number, so "12,500" in a text box
						// is saved as 12, and text with no leading digits is saved as 0.
						oimport.Parameters.AddWithValue("AnnualLatableValue", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHPRent.Text));
						oimport.Parameters.AddWithValue("MunicipalTax", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHPMuncipal.Text));
						oimport.Parameters.AddWithValue("NetAnnualValue", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHPAnnu.Text));
						oimport.Parameters.AddWithValue("AnnualValue24", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHP30.Text));
						oimport.Parameters.AddWithValue("Interest", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHpInterest.Text));
						// HPInc comes from the same text box that the early-return test checked,
						// so it is never zero here.
						oimport.Parameters.AddWithValue("HPInc", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHouseIncome.Text));
						// Only after this insert succeeds does the method move on to
						// HPOtherDetail; an exception here leaves HPStandard emptied for this
						// assessee and year.
						oimport.ExecuteNonQuery();



						// HPOtherDetail keeps one row per assessee and year, replaced the same
						// delete-then-insert way.
						TPITRMod1.strsql = "delete from HPOtherDetail where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						// NoProperty is written as the literal '1' in every case of this method.
						TPITRMod1.strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "','1')";
						Connect.RunSql(TPITRMod1.strsql);


						break;
					// Form 4 is saved exactly like form 1, reading the same set of controls from
					// frmITR4_24 instead.
					case "4":
						// A zero or blank house income on form 4 leaves all stored house-property
						// rows untouched.
						if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHouseIncome.Text) == 0)
						{
							return;
						}

						TPITRMod1.strsql = "Delete  FROM HPStandard " + "WHERE  AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);

						TPITRMod1.strsql = "insert into HPStandard " + "(AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)" + "values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)";


						if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
							TPITRMod1.cnTPIT.Open();
						SqlCommand oimport1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
						oimport1.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
						oimport1.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						oimport1.Parameters.AddWithValue("SrNo", 1);
						oimport1.Parameters.AddWithValue("PropertyType", "House");
						oimport1.Parameters.AddWithValue("IsPropertyCoOwned", "False");
						if (ElveTra.My.MyProject.Forms.frmITR4_24.cboHPType.Text == "Yes")
						{
							oimport1.Parameters.AddWithValue("PercentLetOut", 1);
							oimport1.Parameters.AddWithValue("PercentSO", 0);
						}
						else
						{
							oimport1.Parameters.AddWithValue("PercentLetOut", 0);
							oimport1.Parameters.AddWithValue("PercentSO", 1);
						}
						oimport1.Parameters.AddWithValue("AnnualLatableValue", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHPRent.Text));
						oimport1.Parameters.AddWithValue("MunicipalTax", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHPMuncipal.Text));
						oimport1.Parameters.AddWithValue("NetAnnualValue", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHPAnnu.Text));
						oimport1.Parameters.AddWithValue("AnnualValue24", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHP30.Text));
						oimport1.Parameters.AddWithValue("Interest", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHpInterest.Text));
						oimport1.Parameters.AddWithValue("HPInc", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHouseIncome.Text));
						oimport1.ExecuteNonQuery();


						TPITRMod1.strsql = "delete from HPOtherDetail where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						TPITRMod1.strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "','1')";
						Connect.RunSql(TPITRMod1.strsql);


						break;
					// Forms 2 and 3 keep several properties in a sheet laid out with one property
					// per column and one field per row, and also keep co-owner and tenant lists in
					// their own sheets.
					case "2":
						// Form 2 tests txtHousePropIncome rather than txtHouseIncome; a zero total
						// skips every table, including co-owners and tenants.
						if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_24.txtHousePropIncome.Text) == 0)
						{
							return;
						}


						// All of this assessee's HPStandard rows for the year are removed before
						// the per-column inserts, so properties dropped from the sheet also
						// disappear from the table.
						TPITRMod1.strsql = "Delete FROM HPStandard " + "WHERE  AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);

						short iCurRow = 0;

						// Column 0 of the sheet is not saved; J runs from 1 to NonEmptyColumnCount
						// - 1. With NonEmptyColumnCount 4 the loop writes columns 1, 2 and 3 as
						// SrNo "1", "2" and "3"; with a count of 1 or less it writes nothing and
						// HPStandard is left empty.
						for (J = 1; J <= ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; J++)
						{
							// The statement text is rebuilt into the shared strsql on each pass
							// and a new command is made from it, so each property is a separate
							// insert.
							TPITRMod1.strsql = "insert into HPStandard " + "(AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent,InHandHPInc)" + "values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent,@InHandHPInc)";


							if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
								TPITRMod1.cnTPIT.Open();
							SqlCommand oimport2 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
							oimport2.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
							oimport2.Parameters.AddWithValue("AY", TPITRMod1.strAY);
							// SrNo is the sheet column number as text, so the stored serial
							// numbers follow the column order on screen.
							oimport2.Parameters.AddWithValue("SrNo", J.ToString());
							// Rows 0 to 3 of the column hold the address, city, state and pin, and
							// are saved as the cell text.
							oimport2.Parameters.AddWithValue("Address", ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[0, J].Text);
							oimport2.Parameters.AddWithValue("City", ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[1, J].Text);
							oimport2.Parameters.AddWithValue("State", ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[2, J].Text);
							oimport2.Parameters.AddWithValue("Pin", ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[3, J].Text);
							oimport2.Parameters.AddWithValue("PropertyType", "House");

							// The co-owned flag is stored as the text "True" only when cell row 4
							// holds a value that compares equal to true; any other value is stored
							// as "False".
							oimport2.Parameters.AddWithValue("IsPropertyCoOwned", RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.ConditionalCompareObjectEqual(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[4, J].Value, true, false), "True", "False")));
							// YourPercentage is saved as the raw cell text, not run through
							// Conversion.Val like the amounts below.
							oimport2.Parameters.AddWithValue("YourPercentage", ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[5, J].Text);

							// Row 6 must read exactly "Let Out" (case and spacing included) to
							// store (PercentLetOut 1, PercentSO 0); any other text stores (0, 1).
							if (ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[6, J].Text == "Let Out")
							{
								oimport2.Parameters.AddWithValue("PercentLetOut", 1);
								oimport2.Parameters.AddWithValue("PercentSO", 0);
							}
							else
							{
								oimport2.Parameters.AddWithValue("PercentLetOut", 0);
								oimport2.Parameters.AddWithValue("PercentSO", 1);
							}
							// The amounts come from rows 9, 10, 11, 13, 14, 15, 16 and 19 of the
							// column; rows 7, 8, 12, 17 and 18 are not read here. Each cell value
							// goes through Conversion.Val, so an empty cell is stored as 0.
							oimport2.Parameters.AddWithValue("AnnualLatableValue", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[9, J].Value)));
							oimport2.Parameters.AddWithValue("UnRealizedRent", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[10, J].Value)));
							oimport2.Parameters.AddWithValue("MunicipalTax", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[11, J].Value)));
							oimport2.Parameters.AddWithValue("NetAnnualValue", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[13, J].Value)));
							oimport2.Parameters.AddWithValue("InHandHPInc", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[14, J].Value)));
							oimport2.Parameters.AddWithValue("AnnualValue24", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[15, J].Value)));
							oimport2.Parameters.AddWithValue("Interest", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[16, J].Value)));
							// HPInc is taken from row 19 of the column, the per-property figure,
							// not from the form total that was tested for zero.
							oimport2.Parameters.AddWithValue("HPInc", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[19, J].Value)));
							oimport2.ExecuteNonQuery();

							iCurRow = Convert.ToInt16(iCurRow + 1);
						}


						// HPOtherDetail is refreshed after the property loop and still records
						// NoProperty '1', whatever number of columns the loop wrote.
						TPITRMod1.strsql = "delete from HPOtherDetail where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						TPITRMod1.strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "','1')";
						Connect.RunSql(TPITRMod1.strsql);



						// Co-owner rows are cleared even when the co-owner sheet is now empty, so
						// emptying that sheet removes the stored co-owners.
						TPITRMod1.strsql = "Delete from HPCownerDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						// Because the matching rows were just deleted, this select returns an
						// empty table that still carries the HPCownerDetails columns, which NewRow
						// below needs.
						TPITRMod1.strsql = "Select * from HPCownerDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						// strsql must still hold this select when UpdateDataSet runs, since the
						// same text is passed there to write the new rows back.
						Table2 = Connect.GetTable(TPITRMod1.strsql);
						if (ElveTra.My.MyProject.Forms.frmITR2_24.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
						{
							// Co-owner rows are read top-down from sheet row 0 to NonEmptyRowCount
							// - 1; with 3 filled rows, rows 0, 1 and 2 become three new table
							// rows.
							for (J = 0; J <= ElveTra.My.MyProject.Forms.frmITR2_24.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1; J++)
							{
								Row2 = Table2.NewRow();
								Row2["AssesseeNo"] = lnAssNo.ToString();
								Row2["AY"] = TPITRMod1.strAY;
								// Column 0 holds the property number the co-owner belongs to,
								// parsed with Conversion.Val so a blank cell gives 0.
								Row2["HPNo"] = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 0].Value));
								Row2["NameOfCowner"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 1].Text;
								Row2["PANOfCowner"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 2].Text;
								// The share percent is parsed numerically, while the name and PAN
								// in columns 1 and 2 are kept as cell text.
								Row2["SharePercent"] = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 3].Value));

								Table2.Rows.Add(Row2);
							}
							// The new rows are sent in one call after the loop, and only when the
							// sheet had at least one filled row.
							Connect.UpdateDataSet(TPITRMod1.strsql, Table2);
						}



						// Tenant rows follow the same clear, reload-empty-schema and add-rows
						// pattern as the co-owner rows, against HPTenantDetails.
						TPITRMod1.strsql = "Delete from HPTenantDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from HPTenantDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						// The new DataTable is replaced at once by the one GetTable returns;
						// Table2 now holds the tenant schema instead of the co-owner rows.
						Table2 = new DataTable();
						Table2 = Connect.GetTable(TPITRMod1.strsql);
						// Each filled tenant row gives its property number from column 0 and the
						// tenant name and PAN from columns 1 and 2.
						if (ElveTra.My.MyProject.Forms.frmITR2_24.sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
						{
							for (J = 0; J <= ElveTra.My.MyProject.Forms.frmITR2_24.sprTenantDetails_Sheet1.NonEmptyRowCount - 1; J++)
							{
								Row2 = Table2.NewRow();
								Row2["AssesseeNo"] = lnAssNo.ToString();
								Row2["AY"] = TPITRMod1.strAY;
								Row2["HPNo"] = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprTenantDetails_Sheet1.Cells[J, 0].Value));
								Row2["NameOfTenant"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprTenantDetails_Sheet1.Cells[J, 1].Text;
								Row2["PANOfTenant"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprTenantDetails_Sheet1.Cells[J, 2].Text;
								Table2.Rows.Add(Row2);
							}
							Connect.UpdateDataSet(TPITRMod1.strsql, Table2);
						}

						break;
					// Form 3 follows the form 2 steps field for field, reading frmITR3_24 and
					// using Table3 and Row3 in place of Table2 and Row2.
					case "3":
						if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.txtHousePropIncome.Text) == 0)
						{
							return;
						}


						TPITRMod1.strsql = "Delete FROM HPStandard " + "WHERE  AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);

						// iCurRow was declared in the form 2 section of this switch, and the
						// switch body is one scope, so this section can use it but must assign it
						// first.
						iCurRow = 0;
						// As on form 2, sheet column 0 is skipped and each later filled column
						// becomes one HPStandard row.
						for (J = 1; J <= ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; J++)
						{
							TPITRMod1.strsql = "insert into HPStandard " + "(AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent,InHandHPInc)" + "values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent,@InHandHPInc)";


							if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
								TPITRMod1.cnTPIT.Open();
							SqlCommand oimport3 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
							oimport3.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
							oimport3.Parameters.AddWithValue("AY", TPITRMod1.strAY);
							oimport3.Parameters.AddWithValue("SrNo", J.ToString());
							oimport3.Parameters.AddWithValue("Address", ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[0, J].Text);
							oimport3.Parameters.AddWithValue("City", ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[1, J].Text);
							oimport3.Parameters.AddWithValue("State", ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[2, J].Text);
							oimport3.Parameters.AddWithValue("Pin", ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[3, J].Text);
							oimport3.Parameters.AddWithValue("PropertyType", "House");

							// A co-owned cell not equal to true, including an unticked one, is
							// saved as "False".
							oimport3.Parameters.AddWithValue("IsPropertyCoOwned", RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.ConditionalCompareObjectEqual(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[4, J].Value, true, false), "True", "False")));
							oimport3.Parameters.AddWithValue("YourPercentage", ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[5, J].Text);

							if (ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[6, J].Text == "Let Out")
							{
								oimport3.Parameters.AddWithValue("PercentLetOut", 1);
								oimport3.Parameters.AddWithValue("PercentSO", 0);
							}
							else
							{
								oimport3.Parameters.AddWithValue("PercentLetOut", 0);
								oimport3.Parameters.AddWithValue("PercentSO", 1);
							}
							oimport3.Parameters.AddWithValue("AnnualLatableValue", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[9, J].Value)));
							oimport3.Parameters.AddWithValue("UnRealizedRent", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[10, J].Value)));
							oimport3.Parameters.AddWithValue("MunicipalTax", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[11, J].Value)));
							oimport3.Parameters.AddWithValue("NetAnnualValue", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[13, J].Value)));
							oimport3.Parameters.AddWithValue("InHandHPInc", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[14, J].Value)));
							oimport3.Parameters.AddWithValue("AnnualValue24", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[15, J].Value)));
							oimport3.Parameters.AddWithValue("Interest", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[16, J].Value)));
							oimport3.Parameters.AddWithValue("HPInc", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[19, J].Value)));
							oimport3.ExecuteNonQuery();

							iCurRow = Convert.ToInt16(iCurRow + 1);
						}


						TPITRMod1.strsql = "delete from HPOtherDetail where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						TPITRMod1.strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "','1')";
						Connect.RunSql(TPITRMod1.strsql);



						// The stored co-owner list for the year is always cleared first, before
						// the sheet is checked for rows.
						TPITRMod1.strsql = "Delete from HPCownerDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from HPCownerDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						// Table3 gets the empty HPCownerDetails table so that new rows have the
						// right columns.
						Table3 = Connect.GetTable(TPITRMod1.strsql);
						if (ElveTra.My.MyProject.Forms.frmITR3_24.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
						{
							// On form 3 the co-owner sheet is also named
							// sprITR2CoOwnerProp_Sheet1; its columns are used exactly as on form
							// 2.
							for (J = 0; J <= ElveTra.My.MyProject.Forms.frmITR3_24.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1; J++)
							{
								Row3 = Table3.NewRow();
								Row3["AssesseeNo"] = lnAssNo.ToString();
								Row3["AY"] = TPITRMod1.strAY;
								Row3["HPNo"] = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 0].Value));
								Row3["NameOfCowner"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 1].Text;
								Row3["PANOfCowner"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 2].Text;
								Row3["SharePercent"] = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 3].Value));

								Table3.Rows.Add(Row3);
							}
							Connect.UpdateDataSet(TPITRMod1.strsql, Table3);
						}



						// Tenant rows for form 3 are cleared and rebuilt from frmITR3_24's tenant
						// sheet.
						TPITRMod1.strsql = "Delete from HPTenantDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from HPTenantDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Table3 = new DataTable();
						Table3 = Connect.GetTable(TPITRMod1.strsql);
						if (ElveTra.My.MyProject.Forms.frmITR3_24.sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
						{
							for (J = 0; J <= ElveTra.My.MyProject.Forms.frmITR3_24.sprTenantDetails_Sheet1.NonEmptyRowCount - 1; J++)
							{
								Row3 = Table3.NewRow();
								Row3["AssesseeNo"] = lnAssNo.ToString();
								Row3["AY"] = TPITRMod1.strAY;
								Row3["HPNo"] = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprTenantDetails_Sheet1.Cells[J, 0].Value));
								Row3["NameOfTenant"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprTenantDetails_Sheet1.Cells[J, 1].Text;
								Row3["PANOfTenant"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprTenantDetails_Sheet1.Cells[J, 2].Text;
								Table3.Rows.Add(Row3);
							}
							// Nothing is written back when the tenant sheet has no filled rows, so
							// the table is simply left empty after the delete.
							Connect.UpdateDataSet(TPITRMod1.strsql, Table3);

						}


						break;
				}


			}
			else
			{
				// The MySQL branch repeats the same four cases step by step; only the HPStandard
				// inserts change, running as MySqlCommand objects on cnTPITMysql.
				switch (ITRName ?? "")
				{
					case "1":
						// The same zero-income check as the SQL Server path returns before any
						// delete.
						if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHouseIncome.Text) == 0)
						{
							return;
						}

						TPITRMod1.strsql = "Delete  FROM HPStandard " + "WHERE  AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);

						TPITRMod1.strsql = "insert into HPStandard " + "(AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)" + "values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)";

						// The MySQL connection is opened only if needed and is not closed by this
						// method.
						if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
							TPITRMod1.cnTPITMysql.Open();

						// The command binds the same parameter names as the SQL Server insert;
						// each name used in the VALUES list needs its matching AddWithValue call.
						MySqlCommand oimport = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
						oimport.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
						oimport.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						oimport.Parameters.AddWithValue("SrNo", 1);
						oimport.Parameters.AddWithValue("PropertyType", "House");
						oimport.Parameters.AddWithValue("IsPropertyCoOwned", "False");
						// "Yes" stores the let-out split (1, 0); anything else stores the
						// self-occupied split (0, 1).
						if (ElveTra.My.MyProject.Forms.frmITR1_24.cboHPType.Text == "Yes")
						{
							oimport.Parameters.AddWithValue("PercentLetOut", 1);
							oimport.Parameters.AddWithValue("PercentSO", 0);
						}
						else
						{
							oimport.Parameters.AddWithValue("PercentLetOut", 0);
							oimport.Parameters.AddWithValue("PercentSO", 1);
						}
						oimport.Parameters.AddWithValue("AnnualLatableValue", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHPRent.Text));
						oimport.Parameters.AddWithValue("MunicipalTax", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHPMuncipal.Text));
						oimport.Parameters.AddWithValue("NetAnnualValue", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHPAnnu.Text));
						oimport.Parameters.AddWithValue("AnnualValue24", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHP30.Text));
						oimport.Parameters.AddWithValue("Interest", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHpInterest.Text));
						oimport.Parameters.AddWithValue("HPInc", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_24.txtHouseIncome.Text));
						// The single form 1 row is written with SrNo 1 before HPOtherDetail is
						// refreshed.
						oimport.ExecuteNonQuery();


						// HPOtherDetail goes through Connect.RunSql with literal values, not
						// through the MySqlCommand used above.
						TPITRMod1.strsql = "delete from HPOtherDetail where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						TPITRMod1.strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "','1')";
						Connect.RunSql(TPITRMod1.strsql);


						break;
					// Form 4 on MySQL mirrors form 1, reading frmITR4_24's text boxes.
					case "4":
						if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHouseIncome.Text) == 0)
						{
							return;
						}

						// The earlier HPStandard rows for this assessee and year are removed
						// before the one new row is inserted.
						TPITRMod1.strsql = "Delete  FROM HPStandard " + "WHERE  AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);

						TPITRMod1.strsql = "insert into HPStandard " + "(AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)" + "values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)";

						if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
							TPITRMod1.cnTPITMysql.Open();

						// A separate command object, oimport1, is built because the switch body
						// shares one scope and oimport is already declared in the form 1 section.
						MySqlCommand oimport1 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
						oimport1.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
						oimport1.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						oimport1.Parameters.AddWithValue("SrNo", 1);
						oimport1.Parameters.AddWithValue("PropertyType", "House");
						oimport1.Parameters.AddWithValue("IsPropertyCoOwned", "False");
						if (ElveTra.My.MyProject.Forms.frmITR4_24.cboHPType.Text == "Yes")
						{
							oimport1.Parameters.AddWithValue("PercentLetOut", 1);
							oimport1.Parameters.AddWithValue("PercentSO", 0);
						}
						else
						{
							oimport1.Parameters.AddWithValue("PercentLetOut", 0);
							oimport1.Parameters.AddWithValue("PercentSO", 1);
						}
						oimport1.Parameters.AddWithValue("AnnualLatableValue", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHPRent.Text));
						oimport1.Parameters.AddWithValue("MunicipalTax", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHPMuncipal.Text));
						oimport1.Parameters.AddWithValue("NetAnnualValue", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHPAnnu.Text));
						oimport1.Parameters.AddWithValue("AnnualValue24", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHP30.Text));
						oimport1.Parameters.AddWithValue("Interest", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHpInterest.Text));
						oimport1.Parameters.AddWithValue("HPInc", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_24.txtHouseIncome.Text));
						oimport1.ExecuteNonQuery();


						TPITRMod1.strsql = "delete from HPOtherDetail where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						TPITRMod1.strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "','1')";
						Connect.RunSql(TPITRMod1.strsql);


						break;
					// Form 2 on MySQL writes one HPStandard row per filled sheet column, then
					// replaces HPOtherDetail, co-owner and tenant rows.
					case "2":
						if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR2_24.txtHousePropIncome.Text) == 0)
						{
							return;
						}


						TPITRMod1.strsql = "Delete FROM HPStandard " + "WHERE  AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);

						// This is a separate switch block from the SQL Server one, so iCurRow is
						// declared again here.
						short iCurRow = 0;

						// The loop bound is NonEmptyColumnCount - 1 with J starting at 1, so a
						// sheet with 2 filled columns writes one property.
						for (J = 1; J <= ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; J++)
						{
							TPITRMod1.strsql = "insert into HPStandard " + "(AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent,InHandHPInc)" + "values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent,@InHandHPInc)";

							if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
								TPITRMod1.cnTPITMysql.Open();

							// A fresh MySqlCommand is built on each pass from the statement text
							// just stored in strsql.
							MySqlCommand oimport2 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
							oimport2.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
							oimport2.Parameters.AddWithValue("AY", TPITRMod1.strAY);
							oimport2.Parameters.AddWithValue("SrNo", J.ToString());
							oimport2.Parameters.AddWithValue("Address", ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[0, J].Text);
							oimport2.Parameters.AddWithValue("City", ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[1, J].Text);
							oimport2.Parameters.AddWithValue("State", ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[2, J].Text);
							oimport2.Parameters.AddWithValue("Pin", ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[3, J].Text);
							oimport2.Parameters.AddWithValue("PropertyType", "House");

							// Only a cell value equal to true produces "True"; the co-owned column
							// is stored as text.
							oimport2.Parameters.AddWithValue("IsPropertyCoOwned", RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.ConditionalCompareObjectEqual(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[4, J].Value, true, false), "True", "False")));
							oimport2.Parameters.AddWithValue("YourPercentage", ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[5, J].Text);

							// The usage row is compared as exact text "Let Out", deciding the (1,
							// 0) or (0, 1) split.
							if (ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[6, J].Text == "Let Out")
							{
								oimport2.Parameters.AddWithValue("PercentLetOut", 1);
								oimport2.Parameters.AddWithValue("PercentSO", 0);
							}
							else
							{
								oimport2.Parameters.AddWithValue("PercentLetOut", 0);
								oimport2.Parameters.AddWithValue("PercentSO", 1);
							}
							// Amount rows 9 to 19 map to the same columns as on the SQL Server
							// path, each parsed with Conversion.Val so blanks become 0.
							oimport2.Parameters.AddWithValue("AnnualLatableValue", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[9, J].Value)));
							oimport2.Parameters.AddWithValue("UnRealizedRent", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[10, J].Value)));
							oimport2.Parameters.AddWithValue("MunicipalTax", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[11, J].Value)));
							oimport2.Parameters.AddWithValue("NetAnnualValue", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[13, J].Value)));
							oimport2.Parameters.AddWithValue("InHandHPInc", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[14, J].Value)));
							oimport2.Parameters.AddWithValue("AnnualValue24", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[15, J].Value)));
							oimport2.Parameters.AddWithValue("Interest", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[16, J].Value)));
							oimport2.Parameters.AddWithValue("HPInc", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprHouseProperty_Sheet1.Cells[19, J].Value)));
							oimport2.ExecuteNonQuery();

							iCurRow = Convert.ToInt16(iCurRow + 1);
						}



						// HPOtherDetail is rewritten once after all properties, still with
						// NoProperty '1'.
						TPITRMod1.strsql = "delete from HPOtherDetail where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						TPITRMod1.strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "','1')";
						Connect.RunSql(TPITRMod1.strsql);



						// Co-owner rows are cleared unconditionally, so an empty co-owner sheet
						// leaves none stored.
						TPITRMod1.strsql = "Delete from HPCownerDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						// The select runs after the delete to fetch an empty table with the
						// HPCownerDetails columns for NewRow.
						TPITRMod1.strsql = "Select * from HPCownerDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Table2 = Connect.GetTable(TPITRMod1.strsql);
						if (ElveTra.My.MyProject.Forms.frmITR2_24.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
						{
							for (J = 0; J <= ElveTra.My.MyProject.Forms.frmITR2_24.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1; J++)
							{
								Row2 = Table2.NewRow();
								Row2["AssesseeNo"] = lnAssNo.ToString();
								Row2["AY"] = TPITRMod1.strAY;
								Row2["HPNo"] = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 0].Value));
								Row2["NameOfCowner"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 1].Text;
								Row2["PANOfCowner"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 2].Text;
								Row2["SharePercent"] = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 3].Value));

								Table2.Rows.Add(Row2);
							}
							// UpdateDataSet gets the select still held in strsql, together with
							// the filled table.
							Connect.UpdateDataSet(TPITRMod1.strsql, Table2);
						}



						// Tenant details are replaced the same way: delete, reload the empty
						// schema, then add one row per filled sheet row.
						TPITRMod1.strsql = "Delete from HPTenantDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from HPTenantDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						// GetTable's result replaces the freshly created DataTable straight away.
						Table2 = new DataTable();
						Table2 = Connect.GetTable(TPITRMod1.strsql);
						if (ElveTra.My.MyProject.Forms.frmITR2_24.sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
						{
							for (J = 0; J <= ElveTra.My.MyProject.Forms.frmITR2_24.sprTenantDetails_Sheet1.NonEmptyRowCount - 1; J++)
							{
								Row2 = Table2.NewRow();
								Row2["AssesseeNo"] = lnAssNo.ToString();
								Row2["AY"] = TPITRMod1.strAY;
								Row2["HPNo"] = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR2_24.sprTenantDetails_Sheet1.Cells[J, 0].Value));
								Row2["NameOfTenant"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprTenantDetails_Sheet1.Cells[J, 1].Text;
								Row2["PANOfTenant"] = ElveTra.My.MyProject.Forms.frmITR2_24.sprTenantDetails_Sheet1.Cells[J, 2].Text;
								Table2.Rows.Add(Row2);
							}
							Connect.UpdateDataSet(TPITRMod1.strsql, Table2);
						}

						break;
					// Form 3 on MySQL follows form 2 on MySQL, reading frmITR3_24 and using Table3
					// and Row3.
					case "3":
						if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR3_24.txtHousePropIncome.Text) == 0)
						{
							return;
						}


						TPITRMod1.strsql = "Delete FROM HPStandard " + "WHERE  AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);

						// iCurRow comes from the form 2 section of this switch and must be
						// assigned here before use.
						iCurRow = 0;
						for (J = 1; J <= ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; J++)
						{
							TPITRMod1.strsql = "insert into HPStandard " + "(AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent,InHandHPInc)" + "values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent,@InHandHPInc)";

							// The MySQL connection is opened only when it is not already open.
							if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
								TPITRMod1.cnTPITMysql.Open();

							// One insert per sheet column, with SrNo set to the column number J as
							// text.
							MySqlCommand oimport3 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
							oimport3.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
							oimport3.Parameters.AddWithValue("AY", TPITRMod1.strAY);
							oimport3.Parameters.AddWithValue("SrNo", J.ToString());
							oimport3.Parameters.AddWithValue("Address", ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[0, J].Text);
							oimport3.Parameters.AddWithValue("City", ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[1, J].Text);
							oimport3.Parameters.AddWithValue("State", ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[2, J].Text);
							oimport3.Parameters.AddWithValue("Pin", ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[3, J].Text);
							oimport3.Parameters.AddWithValue("PropertyType", "House");

							// A co-owned cell equal to true is stored as "True", any other as
							// "False".
							oimport3.Parameters.AddWithValue("IsPropertyCoOwned", RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.ConditionalCompareObjectEqual(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[4, J].Value, true, false), "True", "False")));
							oimport3.Parameters.AddWithValue("YourPercentage", ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[5, J].Text);

							if (ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[6, J].Text == "Let Out")
							{
								oimport3.Parameters.AddWithValue("PercentLetOut", 1);
								oimport3.Parameters.AddWithValue("PercentSO", 0);
							}
							else
							{
								oimport3.Parameters.AddWithValue("PercentLetOut", 0);
								oimport3.Parameters.AddWithValue("PercentSO", 1);
							}
							// The amount rows are read from the same positions as on form 2.
							oimport3.Parameters.AddWithValue("AnnualLatableValue", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[9, J].Value)));
							oimport3.Parameters.AddWithValue("UnRealizedRent", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[10, J].Value)));
							oimport3.Parameters.AddWithValue("MunicipalTax", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[11, J].Value)));
							oimport3.Parameters.AddWithValue("NetAnnualValue", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[13, J].Value)));
							oimport3.Parameters.AddWithValue("InHandHPInc", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[14, J].Value)));
							oimport3.Parameters.AddWithValue("AnnualValue24", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[15, J].Value)));
							oimport3.Parameters.AddWithValue("Interest", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[16, J].Value)));
							oimport3.Parameters.AddWithValue("HPInc", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprHouseProperty_Sheet1.Cells[19, J].Value)));
							oimport3.ExecuteNonQuery();

							iCurRow = Convert.ToInt16(iCurRow + 1);
						}


						// HPOtherDetail ends up with a single row holding NoProperty '1'.
						TPITRMod1.strsql = "delete from HPOtherDetail where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						TPITRMod1.strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" + lnAssNo.ToString() + ",'" + TPITRMod1.strAY + "','1')";
						Connect.RunSql(TPITRMod1.strsql);


						// The co-owner list is cleared before rebuilding from form 3's
						// sprITR2CoOwnerProp sheet.
						TPITRMod1.strsql = "Delete from HPCownerDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from HPCownerDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						// The empty result set supplies the columns that Table3.NewRow needs.
						Table3 = Connect.GetTable(TPITRMod1.strsql);
						if (ElveTra.My.MyProject.Forms.frmITR3_24.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
						{
							for (J = 0; J <= ElveTra.My.MyProject.Forms.frmITR3_24.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1; J++)
							{
								Row3 = Table3.NewRow();
								Row3["AssesseeNo"] = lnAssNo.ToString();
								Row3["AY"] = TPITRMod1.strAY;
								Row3["HPNo"] = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 0].Value));
								Row3["NameOfCowner"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 1].Text;
								Row3["PANOfCowner"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 2].Text;
								Row3["SharePercent"] = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprITR2CoOwnerProp_Sheet1.Cells[J, 3].Value));

								Table3.Rows.Add(Row3);
							}
							// Rows are written in one batch after the loop and only when the sheet
							// has filled rows.
							Connect.UpdateDataSet(TPITRMod1.strsql, Table3);
						}



						// Tenant rows for form 3 on MySQL are cleared before the sheet is read.
						TPITRMod1.strsql = "Delete from HPTenantDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						TPITRMod1.strsql = "Select * from HPTenantDetails where AssesseeNo=" + lnAssNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
						// The new table is replaced by the empty HPTenantDetails table from
						// GetTable.
						Table3 = new DataTable();
						Table3 = Connect.GetTable(TPITRMod1.strsql);
						if (ElveTra.My.MyProject.Forms.frmITR3_24.sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
						{
							for (J = 0; J <= ElveTra.My.MyProject.Forms.frmITR3_24.sprTenantDetails_Sheet1.NonEmptyRowCount - 1; J++)
							{
								Row3 = Table3.NewRow();
								Row3["AssesseeNo"] = lnAssNo.ToString();
								Row3["AY"] = TPITRMod1.strAY;
								Row3["HPNo"] = Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR3_24.sprTenantDetails_Sheet1.Cells[J, 0].Value));
								Row3["NameOfTenant"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprTenantDetails_Sheet1.Cells[J, 1].Text;
								Row3["PANOfTenant"] = ElveTra.My.MyProject.Forms.frmITR3_24.sprTenantDetails_Sheet1.Cells[J, 2].Text;
								Table3.Rows.Add(Row3);
							}
							// strsql still holds the tenant select, which UpdateDataSet uses to
							// write the added rows.
							Connect.UpdateDataSet(TPITRMod1.strsql, Table3);

						}


						// After this case the method ends; no connection or table state is reset
						// beyond what each case wrote.
						break;
				}


			}

		}
	}
}
