/*
 * Saves the house-property part of an income tax return for one assessee and assessment year,
 * reading the open return form and writing to HPStandard and HPOtherDetail, and for ITR2 also to
 * HPCownerDetails and HPTenantDetails. The single method first picks a SQL Server or MySQL path
 * from TPITRMod1.blnIsMySql, then picks the form from ITRName. When it writes, each table is first
 * cleared for the pair AssesseeNo and TPITRMod1.strAY and then refilled, so a save replaces what
 * an earlier save stored. The SQL text passes through the shared field TPITRMod1.strsql. The forms
 * reached through My.MyProject.Forms must already hold the values to save when it is called.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;

namespace ElveTra;

public partial class clsSaveData
{
    /// <summary>
    /// ITRName selects the form. "1" reads frmITR1_25 and "4" reads frmITR4_25 on both databases,
    /// while "2" reads frmITR2_25 only on MySQL; any other value returns with nothing written.
    /// lnAssNo goes into every row as AssesseeNo: as text in the parameters, and concatenated as a
    /// number into the delete and HPOtherDetail statements.
    /// </summary>
    private void SaveHouseProperty2025(string ITRName, long lnAssNo)
    {
        // SQL Server path, using the shared connection TPITRMod1.cnTPIT for the parameterised
        // insert and Connect.RunSql for the plain statements.
        if (!TPITRMod1.blnIsMySql)
        {
            string itrType = ITRName;
            // CompareString with TextCompare false is a binary comparison, so only the exact text
            // "1" takes the ITR1 branch below; " 1" or "01" falls through to the ITR4 test.
            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(itrType, "1", TextCompare: false) != 0)
            {
                if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(itrType, "4", TextCompare: false) != 0)
                {
                    // There is no ITR2 branch on SQL Server, so "2" and every other name except
                    // "1" and "4" end here.
                    return;
                }
                // Val reads only the leading number of the text, so an empty box or text starting
                // with letters gives 0, and "12,000" gives 12. A zero income returns before the
                // delete, so the HPStandard and HPOtherDetail rows saved earlier for this assessee
                // and year stay as they were.
                if (Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHouseIncome.Text) == 0.0)
                {
                    return;
                }
                // Deleting first means the single insert below leaves exactly one HPStandard row
                // for this assessee and year, so saving twice does not leave two rows with SrNo 1.
                TPITRMod1.strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                Connect.RunSql(TPITRMod1.strsql);
                TPITRMod1.strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)";
                // The command needs an open connection, so the shared connection is opened only if
                // it is not already open, and it is not closed in this method.
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand sqlCommand = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                sqlCommand.Parameters.AddWithValue("AssesseeNo", (object)lnAssNo.ToString());
                sqlCommand.Parameters.AddWithValue("AY", (object)TPITRMod1.strAY);
                // This form holds one property, so SrNo is always 1 and the property type is fixed
                // as House.
                sqlCommand.Parameters.AddWithValue("SrNo", (object)1);
                sqlCommand.Parameters.AddWithValue("PropertyType", (object)"House");
                sqlCommand.Parameters.AddWithValue("IsPropertyCoOwned", (object)"False");
                // Only the exact combo text "Yes" stores PercentLetOut 1 and PercentSO 0; any
                // other text, including "yes" or an empty selection, stores 0 and 1. In every row
                // written here, exactly one of the two flags is 1.
                if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(My.MyProject.Forms.frmITR4_25.cboHPType.Text, "Yes", TextCompare: false) == 0)
                {
                    sqlCommand.Parameters.AddWithValue("PercentLetOut", (object)1);
                    sqlCommand.Parameters.AddWithValue("PercentSO", (object)0);
                }
                else
                {
                    sqlCommand.Parameters.AddWithValue("PercentLetOut", (object)0);
                    sqlCommand.Parameters.AddWithValue("PercentSO", (object)1);
                }
                // Each amount is passed as the Double that Val returns, so a blank box saves 0
                // rather than throwing. The values are stored as the form shows them; nothing here
                // derives one from another.
                sqlCommand.Parameters.AddWithValue("AnnualLatableValue", (object)Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHPRent.Text));
                sqlCommand.Parameters.AddWithValue("MunicipalTax", (object)Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHPMuncipal.Text));
                sqlCommand.Parameters.AddWithValue("NetAnnualValue", (object)Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHPAnnu.Text));
                sqlCommand.Parameters.AddWithValue("AnnualValue24", (object)Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHP30.Text));
                sqlCommand.Parameters.AddWithValue("Interest", (object)Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHpInterest.Text));
                sqlCommand.Parameters.AddWithValue("HPInc", (object)Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHouseIncome.Text));
                // An exception from ExecuteNonQuery leaves the method with the HPStandard rows
                // already deleted and HPOtherDetail not yet touched, because no transaction wraps
                // these steps.
                sqlCommand.ExecuteNonQuery();
                // HPOtherDetail keeps one row per assessee and year, replaced by the same
                // delete-then-insert steps, with NoProperty written as the text '1'.
                TPITRMod1.strsql = "delete from HPOtherDetail where AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                Connect.RunSql(TPITRMod1.strsql);
                TPITRMod1.strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" + lnAssNo + ",'" + TPITRMod1.strAY + "','1')";
                Connect.RunSql(TPITRMod1.strsql);
            }
            else
            {
                // The ITR1 branch repeats the ITR4 branch field for field, reading the same
                // control names from frmITR1_25. The same steps appear four times across the two
                // databases, so a change to the column list must be made in each copy.
                if (Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHouseIncome.Text) == 0.0)
                {
                    return;
                }
                TPITRMod1.strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                Connect.RunSql(TPITRMod1.strsql);
                TPITRMod1.strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)";
                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPIT.Open();
                }
                System.Data.SqlClient.SqlCommand sqlCommand = new System.Data.SqlClient.SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                sqlCommand.Parameters.AddWithValue("AssesseeNo", (object)lnAssNo.ToString());
                sqlCommand.Parameters.AddWithValue("AY", (object)TPITRMod1.strAY);
                sqlCommand.Parameters.AddWithValue("SrNo", (object)1);
                sqlCommand.Parameters.AddWithValue("PropertyType", (object)"House");
                sqlCommand.Parameters.AddWithValue("IsPropertyCoOwned", (object)"False");
                // Same exact "Yes" test as for ITR4, read from this form's cboHPType.
                if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(My.MyProject.Forms.frmITR1_25.cboHPType.Text, "Yes", TextCompare: false) == 0)
                {
                    sqlCommand.Parameters.AddWithValue("PercentLetOut", (object)1);
                    sqlCommand.Parameters.AddWithValue("PercentSO", (object)0);
                }
                else
                {
                    sqlCommand.Parameters.AddWithValue("PercentLetOut", (object)0);
                    sqlCommand.Parameters.AddWithValue("PercentSO", (object)1);
                }
                sqlCommand.Parameters.AddWithValue("AnnualLatableValue", (object)Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHPRent.Text));
                sqlCommand.Parameters.AddWithValue("MunicipalTax", (object)Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHPMuncipal.Text));
                sqlCommand.Parameters.AddWithValue("NetAnnualValue", (object)Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHPAnnu.Text));
                sqlCommand.Parameters.AddWithValue("AnnualValue24", (object)Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHP30.Text));
                sqlCommand.Parameters.AddWithValue("Interest", (object)Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHpInterest.Text));
                sqlCommand.Parameters.AddWithValue("HPInc", (object)Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHouseIncome.Text));
                sqlCommand.ExecuteNonQuery();

                TPITRMod1.strsql = "delete from HPOtherDetail where AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                Connect.RunSql(TPITRMod1.strsql);
                TPITRMod1.strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" + lnAssNo + ",'" + TPITRMod1.strAY + "','1')";
                Connect.RunSql(TPITRMod1.strsql);
            }
        }
        else
        {
            // MySQL path: the same two single-property cases as above plus ITR2, with commands on
            // TPITRMod1.cnTPITMysql.
            string itrType = ITRName;
            // Shared by the ITR1 and ITR4 branches below; the ITR2 loop creates its own command
            // for each property.
            MySql.Data.MySqlClient.MySqlCommand mySqlCommand;
            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(itrType, "1", TextCompare: false) != 0)
            {
                if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(itrType, "4", TextCompare: false) != 0)
                {
                    if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(itrType, "2", TextCompare: false) != 0)
                    {
                        return;
                    }
                    // ITR2 tests its own total field, txtHousePropIncome. When that total is zero
                    // the whole block is skipped, and the return below leaves every house-property
                    // table untouched.
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_25.txtHousePropIncome.Text) != 0.0)
                    {
                        TPITRMod1.strsql = "Delete FROM HPStandard WHERE  AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                        Connect.RunSql(TPITRMod1.strsql);
                        // Properties are laid out one per sheet column and column 0 is skipped, so
                        // columns 1 to NonEmptyColumnCount - 1 are saved. With three non-empty
                        // columns, columns 1 and 2 become rows with SrNo "1" and "2". With one or
                        // zero, lastColumn is 0 or -1 and no HPStandard row is inserted.
                        int lastColumn = checked(My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
                        for (int column = 1; column <= lastColumn; column = checked(column + 1))
                        {
                            // Unlike the single-property insert, this one also stores Address,
                            // City, State, Pin, IsPropertyCoOwned, YourPercentage, UnRealizedRent
                            // and InHandHPInc. A new command is built for each column, with the
                            // column number as SrNo.
                            TPITRMod1.strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,Address,City,State,Pin,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc,IsPropertyCoOwned,YourPercentage,UnRealizedRent,InHandHPInc)values(@AssesseeNo,@AY,@SrNo,@Address,@City,@State,@Pin,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc,@IsPropertyCoOwned,@YourPercentage,@UnRealizedRent,@InHandHPInc)";
                            if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                            {
                                TPITRMod1.cnTPITMysql.Open();
                            }
                            MySql.Data.MySqlClient.MySqlCommand propertyCommand = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            propertyCommand.Parameters.AddWithValue("AssesseeNo", (object)lnAssNo.ToString());
                            propertyCommand.Parameters.AddWithValue("AY", (object)TPITRMod1.strAY);
                            propertyCommand.Parameters.AddWithValue("SrNo", (object)column.ToString());
                            // Rows 0 to 3 of the column give Address, City, State and Pin as the
                            // displayed cell text.
                            propertyCommand.Parameters.AddWithValue("Address", (object)My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[0, column].Text);
                            propertyCommand.Parameters.AddWithValue("City", (object)My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[1, column].Text);
                            propertyCommand.Parameters.AddWithValue("State", (object)My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[2, column].Text);
                            propertyCommand.Parameters.AddWithValue("Pin", (object)My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[3, column].Text);
                            propertyCommand.Parameters.AddWithValue("PropertyType", (object)"House");
                            // The cell value in row 4 is compared with true. A match stores the
                            // string "True"; anything else, including an empty cell, stores
                            // "False".
                            propertyCommand.Parameters.AddWithValue("IsPropertyCoOwned", RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.ConditionalCompareObjectEqual(My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[4, column].Value, (object)true, TextCompare: false), (object)"True", (object)"False")));
                            // YourPercentage is stored as the cell's text and is not passed
                            // through Val.
                            propertyCommand.Parameters.AddWithValue("YourPercentage", (object)My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[5, column].Text);
                            // Row 6 must read exactly "Let Out", case included, to store
                            // PercentLetOut 1 and PercentSO 0; any other text, blank included,
                            // stores the reverse.
                            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[6, column].Text, "Let Out", TextCompare: false) == 0)
                            {
                                propertyCommand.Parameters.AddWithValue("PercentLetOut", (object)1);
                                propertyCommand.Parameters.AddWithValue("PercentSO", (object)0);
                            }
                            else
                            {
                                propertyCommand.Parameters.AddWithValue("PercentLetOut", (object)0);
                                propertyCommand.Parameters.AddWithValue("PercentSO", (object)1);
                            }
                            // The amounts come from the Value of rows 9, 10, 11, 13, 14, 15, 16
                            // and 19, passed through Val, so an empty cell saves 0. Rows 7, 8, 12,
                            // 17 and 18 are not read here.
                            propertyCommand.Parameters.AddWithValue("AnnualLatableValue", (object)Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[9, column].Value)));
                            propertyCommand.Parameters.AddWithValue("UnRealizedRent", (object)Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[10, column].Value)));
                            propertyCommand.Parameters.AddWithValue("MunicipalTax", (object)Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[11, column].Value)));
                            propertyCommand.Parameters.AddWithValue("NetAnnualValue", (object)Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[13, column].Value)));
                            propertyCommand.Parameters.AddWithValue("InHandHPInc", (object)Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[14, column].Value)));
                            propertyCommand.Parameters.AddWithValue("AnnualValue24", (object)Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[15, column].Value)));
                            propertyCommand.Parameters.AddWithValue("Interest", (object)Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[16, column].Value)));
                            propertyCommand.Parameters.AddWithValue("HPInc", (object)Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_25.sprHouseProperty_Sheet1.Cells[19, column].Value)));
                            propertyCommand.ExecuteNonQuery();
                        }
                        // After the rows for each property, HPOtherDetail is replaced with a
                        // single row whose NoProperty is '1'.
                        TPITRMod1.strsql = "delete from HPOtherDetail where AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                        Connect.RunSql(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" + lnAssNo + ",'" + TPITRMod1.strAY + "','1')";
                        Connect.RunSql(TPITRMod1.strsql);
                        // Co-owner rows for this assessee and year are cleared before the select,
                        // so the rows added below form the full new set.
                        TPITRMod1.strsql = "Delete from HPCownerDetails where AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                        Connect.RunSql(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from HPCownerDetails where AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                        // The select runs after the delete with the same filter and supplies a
                        // DataTable carrying the table's columns, which NewRow needs to build rows
                        // with these column names.
                        System.Data.DataTable table = Connect.GetTable(TPITRMod1.strsql);
                        // Co-owners are listed one per row in their own sheet. With no non-empty
                        // rows nothing is written, and the table stays empty for this key after
                        // the delete.
                        if (My.MyProject.Forms.frmITR2_25.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
                        {
                            int lastCoOwnerRow = checked(My.MyProject.Forms.frmITR2_25.sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount - 1);
                            for (int i = 0; i <= lastCoOwnerRow; i = checked(i + 1))
                            {
                                System.Data.DataRow dataRow = table.NewRow();
                                // Each new row gets AssesseeNo as text and AY from strAY, the same
                                // key the delete used.
                                dataRow["AssesseeNo"] = lnAssNo.ToString();
                                dataRow["AY"] = TPITRMod1.strAY;
                                // Column 0 gives HPNo through Val and column 3 the share through
                                // Val; columns 1 and 2 give the name and PAN as shown text.
                                dataRow["HPNo"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_25.sprITR2CoOwnerProp_Sheet1.Cells[i, 0].Value));
                                dataRow["NameOfCowner"] = My.MyProject.Forms.frmITR2_25.sprITR2CoOwnerProp_Sheet1.Cells[i, 1].Text;
                                dataRow["PANOfCowner"] = My.MyProject.Forms.frmITR2_25.sprITR2CoOwnerProp_Sheet1.Cells[i, 2].Text;
                                dataRow["SharePercent"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_25.sprITR2CoOwnerProp_Sheet1.Cells[i, 3].Value));
                                table.Rows.Add(dataRow);
                            }
                            // Connect.UpdateDataSet receives the same select text together with
                            // the table, so all rows added in the loop are handed over in one call
                            // after it.
                            Connect.UpdateDataSet(TPITRMod1.strsql, table);
                        }
                        // Tenant details follow the same clear, select, add and update steps as
                        // the co-owners, with HPNo, name and PAN taken from columns 0 to 2 of the
                        // tenant sheet.
                        TPITRMod1.strsql = "Delete from HPTenantDetails where AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                        Connect.RunSql(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from HPTenantDetails where AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                        table = new System.Data.DataTable();
                        table = Connect.GetTable(TPITRMod1.strsql);
                        // With no non-empty tenant rows nothing is written, so the tenant table
                        // stays empty for this key.
                        if (My.MyProject.Forms.frmITR2_25.sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
                        {
                            int lastTenantRow = checked(My.MyProject.Forms.frmITR2_25.sprTenantDetails_Sheet1.NonEmptyRowCount - 1);
                            for (int j = 0; j <= lastTenantRow; j = checked(j + 1))
                            {
                                System.Data.DataRow dataRow2 = table.NewRow();
                                dataRow2["AssesseeNo"] = lnAssNo.ToString();
                                dataRow2["AY"] = TPITRMod1.strAY;
                                dataRow2["HPNo"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_25.sprTenantDetails_Sheet1.Cells[j, 0].Value));
                                dataRow2["NameOfTenant"] = My.MyProject.Forms.frmITR2_25.sprTenantDetails_Sheet1.Cells[j, 1].Text;
                                dataRow2["PANOfTenant"] = My.MyProject.Forms.frmITR2_25.sprTenantDetails_Sheet1.Cells[j, 2].Text;
                                table.Rows.Add(dataRow2);
                            }
                            Connect.UpdateDataSet(TPITRMod1.strsql, table);
                        }
                    }
                    // Every ITR2 path ends here, whether the income was zero or not.
                    return;
                }
                // MySQL ITR4 follows the same zero test, delete, single insert and HPOtherDetail
                // replacement as the SQL Server ITR4 branch; only the command type and connection
                // differ.
                if (Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHouseIncome.Text) == 0.0)
                {
                    return;
                }
                TPITRMod1.strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                Connect.RunSql(TPITRMod1.strsql);
                TPITRMod1.strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)";
                // The MySQL connection is opened only when it is not already open, before the
                // ExecuteNonQuery below.
                if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                mySqlCommand = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                mySqlCommand.Parameters.AddWithValue("AssesseeNo", (object)lnAssNo.ToString());
                mySqlCommand.Parameters.AddWithValue("AY", (object)TPITRMod1.strAY);
                mySqlCommand.Parameters.AddWithValue("SrNo", (object)1);
                mySqlCommand.Parameters.AddWithValue("PropertyType", (object)"House");
                mySqlCommand.Parameters.AddWithValue("IsPropertyCoOwned", (object)"False");
                // Same exact "Yes" test on cboHPType: PercentLetOut 1 and PercentSO 0 for "Yes",
                // the reverse for anything else.
                if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(My.MyProject.Forms.frmITR4_25.cboHPType.Text, "Yes", TextCompare: false) == 0)
                {
                    mySqlCommand.Parameters.AddWithValue("PercentLetOut", (object)1);
                    mySqlCommand.Parameters.AddWithValue("PercentSO", (object)0);
                }
                else
                {
                    mySqlCommand.Parameters.AddWithValue("PercentLetOut", (object)0);
                    mySqlCommand.Parameters.AddWithValue("PercentSO", (object)1);
                }
                mySqlCommand.Parameters.AddWithValue("AnnualLatableValue", (object)Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHPRent.Text));
                mySqlCommand.Parameters.AddWithValue("MunicipalTax", (object)Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHPMuncipal.Text));
                mySqlCommand.Parameters.AddWithValue("NetAnnualValue", (object)Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHPAnnu.Text));
                mySqlCommand.Parameters.AddWithValue("AnnualValue24", (object)Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHP30.Text));
                mySqlCommand.Parameters.AddWithValue("Interest", (object)Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHpInterest.Text));
                mySqlCommand.Parameters.AddWithValue("HPInc", (object)Conversion.Val(My.MyProject.Forms.frmITR4_25.txtHouseIncome.Text));
                // As on SQL Server, a failure here leaves HPStandard already cleared for this key
                // and HPOtherDetail unchanged.
                mySqlCommand.ExecuteNonQuery();
                TPITRMod1.strsql = "delete from HPOtherDetail where AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                Connect.RunSql(TPITRMod1.strsql);
                TPITRMod1.strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" + lnAssNo + ",'" + TPITRMod1.strAY + "','1')";
                Connect.RunSql(TPITRMod1.strsql);
            }
            else
            {
                // MySQL ITR1 matches the SQL Server ITR1 branch step for step, reading frmITR1_25
                // and writing through cnTPITMysql.
                if (Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHouseIncome.Text) == 0.0)
                {
                    return;
                }
                TPITRMod1.strsql = "Delete  FROM HPStandard WHERE  AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                Connect.RunSql(TPITRMod1.strsql);
                TPITRMod1.strsql = "insert into HPStandard (AssesseeNo,AY,SrNo,PropertyType,PercentLetOut,PercentSO,AnnualLatableValue,MunicipalTax,NetAnnualValue,AnnualValue24,Interest,HPInc)values(@AssesseeNo,@AY,@SrNo,@PropertyType,@PercentLetOut,@PercentSO,@AnnualLatableValue,@MunicipalTax,@NetAnnualValue,@AnnualValue24,@Interest,@HPInc)";
                if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                mySqlCommand = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                mySqlCommand.Parameters.AddWithValue("AssesseeNo", (object)lnAssNo.ToString());
                mySqlCommand.Parameters.AddWithValue("AY", (object)TPITRMod1.strAY);
                mySqlCommand.Parameters.AddWithValue("SrNo", (object)1);
                mySqlCommand.Parameters.AddWithValue("PropertyType", (object)"House");
                mySqlCommand.Parameters.AddWithValue("IsPropertyCoOwned", (object)"False");
                // Exact "Yes" on this form's cboHPType sets the let-out flag; other text sets
                // PercentSO.
                if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(My.MyProject.Forms.frmITR1_25.cboHPType.Text, "Yes", TextCompare: false) == 0)
                {
                    mySqlCommand.Parameters.AddWithValue("PercentLetOut", (object)1);
                    mySqlCommand.Parameters.AddWithValue("PercentSO", (object)0);
                }
                else
                {
                    mySqlCommand.Parameters.AddWithValue("PercentLetOut", (object)0);
                    mySqlCommand.Parameters.AddWithValue("PercentSO", (object)1);
                }
                mySqlCommand.Parameters.AddWithValue("AnnualLatableValue", (object)Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHPRent.Text));
                mySqlCommand.Parameters.AddWithValue("MunicipalTax", (object)Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHPMuncipal.Text));
                mySqlCommand.Parameters.AddWithValue("NetAnnualValue", (object)Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHPAnnu.Text));
                mySqlCommand.Parameters.AddWithValue("AnnualValue24", (object)Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHP30.Text));
                mySqlCommand.Parameters.AddWithValue("Interest", (object)Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHpInterest.Text));
                mySqlCommand.Parameters.AddWithValue("HPInc", (object)Conversion.Val(My.MyProject.Forms.frmITR1_25.txtHouseIncome.Text));
                mySqlCommand.ExecuteNonQuery();
                // HPOtherDetail is replaced last, after the HPStandard insert has run, with
                // NoProperty '1' as in every other branch.
                TPITRMod1.strsql = "delete from HPOtherDetail where AssesseeNo=" + lnAssNo + " and AY='" + TPITRMod1.strAY + "'";
                Connect.RunSql(TPITRMod1.strsql);
                TPITRMod1.strsql = "Insert into HPOtherDetail(AssesseeNo,AY,NoProperty) values(" + lnAssNo + ",'" + TPITRMod1.strAY + "','1')";
                Connect.RunSql(TPITRMod1.strsql);
            }
        }
    }
}
