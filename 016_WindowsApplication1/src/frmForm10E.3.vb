' Keeps the storage behind the Form 10E screen. Two methods make sure the Form10E and
' Form10EAnnexureTable tables exist, on either SQL Server or MySQL as chosen by blnIsMySql. On SQL
' Server they query sys.Tables and run CREATE TABLE only when nothing comes back; on MySQL they
' send CREATE TABLE IF NOT EXISTS through Connect.RunSql. The save routine loads the Form10E row
' for the current assessee and year, overwrites it or creates it from the text boxes and the first
' annexure spread, and passes the table back to Connect.UpdateDataSet. The preview button only
' checks that a PAN is entered before handing off to Preview10E.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.ComponentModel

Partial Public Class frmForm10E
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the Form10E table if it is missing, and does nothing if it already exists. There is
    ''' no error handler here, so a failed query or CREATE raises to the caller.
    ''' </summary>
    Private Sub CheckForm10E()
        Dim strTString As String
        Dim cmdInsert As SqlCommand
        Dim drInsert As SqlDataReader
        Dim TableName As String
        ' blnIsMySql picks the dialect. The two branches build the same set of columns, but
        ' Address is nvarchar(max) on SQL Server and varchar(150) on MySQL, so long addresses fit
        ' only on the first.
        If blnIsMySql = False Then
            TableName = "Form10E"
            ' Any row returned from sys.Tables with this name counts as "table exists". TableName
            ' is a fixed literal, so splicing it into the text is the only place it enters the
            ' SQL.
            strTString = "Select * from sys.Tables where name ='" & TableName & "'"
            ' Opens the shared connection cnTPIT only when it is not already open.
            ' CheckForm10EAnnexureTable relies on it being open without checking.
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            cmdInsert = New SqlCommand(strTString, cnTPIT)
            drInsert = cmdInsert.ExecuteReader
            ' Existing table: the reader must be closed before the method leaves, otherwise the
            ' next command on cnTPIT cannot run while a reader is still open.
            If drInsert.HasRows = True Then
                drInsert.Close()
                cmdInsert = Nothing
                Exit Sub
            End If

            ' The reader is closed on this path too before reusing cnTPIT for the CREATE
            ' statement.
            drInsert.Close()
            cmdInsert = Nothing
            ' ID is an identity starting at 1 and is the clustered primary key. Every other column
            ' is nullable, so a row saved with only AssesseeNo and AY is accepted.
            strTString = "CREATE TABLE [dbo].[" & TableName & "](" & _
                          "[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                          "[AssesseeNo] [bigint] NULL," & _
                          "[AY] [nvarchar](10) NULL," & _
                          "[Year] [nvarchar](10) NULL," & _
                          "[Name] [nvarchar](150) NULL," & _
                          "[Address] [nvarchar](max) NULL," & _
                          "[PAN] [nvarchar](20) NULL," & _
                          "[ResidentialStatus] [nvarchar](50) NULL," & _
                          "[PreviousAY] [nvarchar](20) NULL," & _
                          "[SalArrears] [float] NULL," & _
                          "[SalGratuity] [float] NULL," & _
                          "[SalTermination] [float] NULL," & _
                          "[SalPention] [float] NULL," & _
                          "[VerificationName] [nvarchar](150) NULL," & _
                          "[Place] [nvarchar](50) NULL," & _
                          "[Date] [nvarchar](20) NULL," & _
                          "[TotalIncome1] [float] NULL," & _
                          "[SalRecived] [float] NULL," & _
                          "[TotalIncome2] [float] NULL," & _
                          "[Tax1] [float] NULL," & _
                          "[Tax2] [float] NULL," & _
                          "[Tax3] [float] NULL," & _
                          "[Tax4] [float] NULL," & _
                          "[Relief] [float] NULL," & _
                          "[GratuityReceivedAnxII] [float] NULL," & _
                          "[TotalIncome1AnxII] [float] NULL," & _
                          "[TaxOnTotalIncome1AnxII] [float] NULL," & _
                          "[AvgRateOfTax1AnxII] [float] NULL," & _
                          "[TaxOnGratuity1AnxII] [float] NULL," & _
                          "[AvgOnAvgAnxII] [float] NULL," & _
                          "[TaxOnGratuity2AnxII] [float] NULL," & _
                          "[ReliefAnxII] [float] NULL," & _
                          "[GratuityReceivedAnxIIA] [float] NULL," & _
                          "[TotalIncome1AnxIIA] [float] NULL," & _
                          "[TaxOnTotalIncome1AnxIIA] [float] NULL," & _
                          "[AvgRateOfTax1AnxIIA] [float] NULL," & _
                          "[TaxOnGratuity1AnxIIA] [float] NULL," & _
                          "[AvgOnAvgAnxIIA] [float] NULL," & _
                          "[TaxOnGratuity2AnxIIA] [float] NULL," & _
                          "[ReliefAnxIIA] [float] NULL," & _
                           "[GratuityReceivedAnxIII] [float] NULL," & _
                          "[TotalIncome1AnxIII] [float] NULL," & _
                          "[TaxOnTotalIncome1AnxIII] [float] NULL," & _
                          "[AvgRateOfTax1AnxIII] [float] NULL," & _
                          "[TaxOnGratuity1AnxIII] [float] NULL," & _
                          "[AvgOnAvgAnxIII] [float] NULL," & _
                          "[TaxOnGratuity2AnxIII] [float] NULL," & _
                          "[ReliefAnxIII] [float] NULL," & _
                           "[GratuityReceivedAnxIV] [float] NULL," & _
                          "[TotalIncome1AnxIV] [float] NULL," & _
                          "[TaxOnTotalIncome1AnxIV] [float] NULL," & _
                          "[AvgRateOfTax1AnxIV] [float] NULL," & _
                          "[TaxOnGratuity1AnxIV] [float] NULL," & _
                          "[AvgOnAvgAnxIV] [float] NULL," & _
                          "[TaxOnGratuity2AnxIV] [float] NULL," & _
                          "[ReliefAnxIV] [float] NULL," & _
                          "CONSTRAINT [PK_" & TableName & "] PRIMARY KEY CLUSTERED " & _
                          "([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                         ") ON [PRIMARY]"

            ' Runs the DDL on the same connection and returns nothing. If the table appeared
            ' between the check and this call, SQL Server rejects the duplicate CREATE and the
            ' exception propagates.
            cmdInsert = New SqlCommand(strTString, cnTPIT)
            cmdInsert.ExecuteNonQuery()
            cmdInsert = Nothing
        Else
            ' MySQL needs no existence query, because IF NOT EXISTS makes the statement a no-op
            ' when form10e is already there. The table is InnoDB, with an AUTO_INCREMENT ID as
            ' primary key.
            StrSql = "CREATE TABLE IF NOT EXISTS `form10e` (" & _
                     "`ID` bigint(20) NOT NULL AUTO_INCREMENT," & _
                     "`AssesseeNo` bigint(20) DEFAULT NULL," & _
                     "`AY` varchar(10) CHARACTER SET utf8 DEFAULT NULL," & _
                     "`Year` varchar(10) CHARACTER SET utf8 DEFAULT NULL," & _
                     "`Name` varchar(150) CHARACTER SET utf8 DEFAULT NULL," & _
                     "`Address` varchar(150) CHARACTER SET utf8 DEFAULT NULL," & _
                     "`PAN` varchar(20) CHARACTER SET utf8 DEFAULT NULL," & _
                     "`ResidentialStatus` varchar(50) CHARACTER SET utf8 DEFAULT NULL," & _
                     "`PreviousAY` varchar(20) CHARACTER SET utf8 DEFAULT NULL," & _
                     "`SalArrears` float DEFAULT NULL," & _
                     "`SalGratuity` float DEFAULT NULL," & _
                     "`SalTermination` float DEFAULT NULL," & _
                     "`SalPention` float DEFAULT NULL," & _
                     "`VerificationName` varchar(150) CHARACTER SET utf8 DEFAULT NULL," & _
                     "`Place` varchar(50) CHARACTER SET utf8 DEFAULT NULL," & _
                     "`Date` varchar(20) CHARACTER SET utf8 DEFAULT NULL," & _
                     "`TotalIncome1` float DEFAULT NULL," & _
                      "`SalRecived` float DEFAULT NULL," & _
                     "`TotalIncome2` float DEFAULT NULL," & _
                     "`Tax1` float DEFAULT NULL," & _
                     "`Tax2` float DEFAULT NULL," & _
                     "`Tax3` float DEFAULT NULL," & _
                     "`Tax4` float DEFAULT NULL," & _
                      "`Relief` float DEFAULT NULL," & _
                     "`GratuityReceivedAnxII` float DEFAULT NULL," & _
                          "`TotalIncome1AnxII` float DEFAULT NULL," & _
                          "`TaxOnTotalIncome1AnxII` float DEFAULT NULL," & _
                          "`AvgRateOfTax1AnxII` float DEFAULT NULL," & _
                          "`TaxOnGratuity1AnxII` float DEFAULT NULL," & _
                          "`AvgOnAvgAnxII` float DEFAULT NULL," & _
                          "`TaxOnGratuity2AnxII` float DEFAULT NULL," & _
                          "`ReliefAnxII` float DEFAULT NULL," & _
                          "`GratuityReceivedAnxIIA` float DEFAULT NULL," & _
                           "`TotalIncome1AnxIIA` float DEFAULT NULL," & _
                           "`TaxOnTotalIncome1AnxIIA` float DEFAULT NULL," & _
                          "`AvgRateOfTax1AnxIIA` float DEFAULT NULL," & _
                          "`TaxOnGratuity1AnxIIA` float DEFAULT NULL," & _
                          "`AvgOnAvgAnxIIA` float DEFAULT NULL," & _
                           "`TaxOnGratuity2AnxIIA` float DEFAULT NULL," & _
                          "`ReliefAnxIIA` float DEFAULT NULL," & _
                          "`GratuityReceivedAnxIII` float DEFAULT NULL," & _
                          "`TotalIncome1AnxIII` float DEFAULT NULL," & _
                          "`TaxOnTotalIncome1AnxIII` float DEFAULT NULL," & _
                          "`AvgRateOfTax1AnxIII` float DEFAULT NULL," & _
                          "`TaxOnGratuity1AnxIII` float DEFAULT NULL," & _
                          "`AvgOnAvgAnxIII` float DEFAULT NULL," & _
                           "`TaxOnGratuity2AnxIII` float DEFAULT NULL," & _
                          "`ReliefAnxIII` float DEFAULT NULL," & _
                           "`GratuityReceivedAnxIV` float DEFAULT NULL," & _
                          "`TotalIncome1AnxIV` float DEFAULT NULL," & _
                          "`TaxOnTotalIncome1AnxIV` float DEFAULT NULL," & _
                          "`AvgRateOfTax1AnxIV` float DEFAULT NULL," & _
                          "`TaxOnGratuity1AnxIV` float DEFAULT NULL," & _
                          "`AvgOnAvgAnxIV` float DEFAULT NULL," & _
                          "`TaxOnGratuity2AnxIV` float DEFAULT NULL," & _
                          "`ReliefAnxIV` float DEFAULT NULL," & _
                     "PRIMARY KEY (`ID`)" & _
                      ") ENGINE=InnoDB DEFAULT CHARSET=latin1;"
            ' StrSql is a shared field, not a local, so this overwrites whatever query text was
            ' stored there before.
            Connect.RunSql(StrSql)
        End If
    End Sub
    ''' <summary>
    ''' Creates the per-assessee annexure detail table (one row per earlier year, keyed by SrNo and
    ''' PreYear) if it is missing. Unlike CheckForm10E, it catches errors and reports them in a
    ''' message box.
    ''' </summary>
    Private Sub CheckForm10EAnnexureTable()

        ' Any runtime error, including from ExecuteReader or the CREATE, jumps to L1, shows the
        ' description, and then leaves through L0.
        On Error GoTo L1
        Dim strTString As String
        Dim cmdInsert As SqlCommand
        Dim drInsert As SqlDataReader
        Dim TableName As String

        If blnIsMySql = False Then
            TableName = "Form10EAnnexureTable"
            ' This branch does not open cnTPIT. With a closed connection, ExecuteReader raises,
            ' and the handler at L1 shows that error, so CheckForm10E (which opens it) needs to
            ' run first.
            strTString = "Select * from sys.Tables where name ='" & TableName & "'"
            cmdInsert = New SqlCommand(strTString, cnTPIT)
            drInsert = cmdInsert.ExecuteReader
            ' Same existence rule as CheckForm10E: any matching row in sys.Tables means the table
            ' is kept as is.
            If drInsert.HasRows = True Then
                drInsert.Close()
                cmdInsert = Nothing
                Exit Sub
            End If

            drInsert.Close()
            cmdInsert = Nothing
            ' Description is nvarchar(MAX) here but varchar(200) in the MySQL version. Longer text
            ' fits only on SQL Server.
            strTString = "CREATE TABLE [dbo].[" & TableName & "](" & _
                        "[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "[AssesseeNo] [bigint] NULL," & _
                        "[AY] [nvarchar](10) NULL," & _
                        "[Description] [nvarchar](MAX) NULL," & _
                        "[SrNo] [bigint] NULL," & _
                        "[PreYear] [nvarchar](20) NULL," & _
                        "[TotalIncome1] [float] NULL," & _
                        "[SalArrears] [float] NULL," & _
                        "[TotalIncome2] [float] NULL," & _
                        "[TaxTotal1] [float] NULL," & _
                        "[TaxTotal2] [float] NULL," & _
                        "[DifferenceTax] [float] NULL," & _
                        "CONSTRAINT [PK_" & TableName & "] PRIMARY KEY CLUSTERED " & _
                        "([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                        ") ON [PRIMARY]"

            cmdInsert = New SqlCommand(strTString, cnTPIT)
            cmdInsert.ExecuteNonQuery()
            cmdInsert = Nothing
        Else
            Dim iExecute_SQL As MySql.Data.MySqlClient.MySqlCommand = Nothing
            ' IF NOT EXISTS makes repeated calls harmless. The statement goes through
            ' Connect.RunSql, not a command object.
            strTString = "CREATE TABLE IF NOT EXISTS `form10eannexuretable` (" & _
                         "`ID` bigint(20) NOT NULL AUTO_INCREMENT," & _
                          "`AssesseeNo` bigint(20) DEFAULT NULL," & _
                          "`AY` varchar(10) CHARACTER SET utf8 DEFAULT NULL," & _
                          "`Description` varchar(200) CHARACTER SET utf8 DEFAULT NULL," & _
                          "`SrNo` bigint(20) DEFAULT NULL," & _
                          "`PreYear` varchar(20) CHARACTER SET utf8 DEFAULT NULL," & _
                          "`TotalIncome1` float DEFAULT NULL," & _
                          "`SalArrears` float DEFAULT NULL," & _
                          "`TotalIncome2` float DEFAULT NULL," & _
                          "`TaxTotal1` float DEFAULT NULL," & _
                          "`TaxTotal2` float DEFAULT NULL," & _
                          "`DifferenceTax` float DEFAULT NULL," & _
                          "PRIMARY KEY (`ID`)) ENGINE=InnoDB DEFAULT CHARSET=latin1;"

            Connect.RunSql(strTString)
        End If
' L0 is the single exit point, used both by normal completion and after Resume from the error
' handler.
L0:
        Exit Sub

' The error message names the form and method so the user can tell which table check failed.
L1:
        MsgBox("Error at frmForm10E: CheckForm10EAnnexureTable " & vbCrLf & Err.Description, MsgBoxStyle.Information)

        ' Resume clears the error state and continues at L0, so the sub returns normally instead
        ' of rethrowing.
        Resume L0
    End Sub

    ''' <summary>
    ''' Previews Form 10E after checking only that a PAN has been entered. Every other field may be
    ''' empty.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        On Error GoTo L1
        ' An empty PAN stops the preview with a message before the cursor changes or Preview10E
        ' runs.
        If txtPAN.Text = "" Then
            ShowMessage("Enter PAN of the Assessee.")
            Exit Sub
        End If
        ' The wait cursor covers the whole of Preview10E, which runs synchronously on the UI
        ' thread.
        Me.Cursor = Cursors.WaitCursor
        Call Preview10E()
        Me.Cursor = Cursors.Default
L0:
        Exit Sub
' Errors from this handler or from Preview10E are logged with a tag naming the form and handler,
' then reported through ClsError before leaving via L0.
L1:
        ClsError.LogError("frmForm10E  btnPreview_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Saves the screen into the single Form10E row for intAssesseeNo and the year in lblFY as an
    ''' update-or-insert. The SQL Server and MySQL branches perform identical steps.
    ''' </summary>
    Private Sub SaveForm10E()
        On Error GoTo L1
        Dim drForm10E As DataRow
        Dim dtForm10E As DataTable
        If blnIsMySql = False Then
            ' The filter is AssesseeNo plus AY taken from lblFY.Text, so that label acts as part
            ' of the key. A quote inside lblFY.Text would break the statement.
            StrSql = "Select * From Form10E Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "'"
            dtForm10E = Connect.GetTable(StrSql)
            ' No matching row: a detached new row is built from the loaded table's schema and only
            ' added to the table after it is filled.
            If dtForm10E.Rows.Count = 0 Then
                drForm10E = dtForm10E.NewRow()
            Else
                ' Existing row: only the first match is edited. If duplicates exist for the same
                ' assessee and year, the others stay as they are.
                drForm10E = dtForm10E.Rows(0)
            End If
            ' AssesseeNo is assigned as text, and the DataRow converts it to the column's numeric
            ' type.
            drForm10E("AssesseeNo") = intAssesseeNo.ToString
            drForm10E("AY") = lblFY.Text
            drForm10E("Year") = txtYear.Text
            drForm10E("Name") = txtName.Text
            ' Address is always written as empty, whatever was stored before.
            drForm10E("Address") = ""
            drForm10E("PAN") = txtPAN.Text
            drForm10E("ResidentialStatus") = cboResStatus.Text
            drForm10E("PreviousAY") = txtAY.Text

            ' Val turns text into a number and stops at the first character it cannot read. For
            ' example, "12.5" becomes 12.5, "1,500" becomes 1 because the comma ends the number,
            ' and empty or non-numeric text becomes 0.
            drForm10E("SalArrears") = Val(txtSalArrears.Text)
            drForm10E("SalGratuity") = Val(txtSalGratuity.Text)
            drForm10E("SalTermination") = Val(txtSalTermination.Text)
            drForm10E("SalPention") = Val(txtSalPension.Text)
            drForm10E("VerificationName") = txtVerificationName.Text
            drForm10E("Place") = txtPlace.Text
            ' The masked date is stored as its displayed text, including any mask characters, in a
            ' string column.
            drForm10E("Date") = mskDate.Text

            ' Rows 0 to 7 of column 1 on the first annexure sheet map in order to TotalIncome1,
            ' SalRecived, TotalIncome2, Tax1 to Tax4 and Relief. Reordering the sheet rows would
            ' change which value lands in which column.
            drForm10E("TotalIncome1") = Val(sprAnnexureI_Sheet1.Cells(0, 1).Value)
            drForm10E("SalRecived") = Val(sprAnnexureI_Sheet1.Cells(1, 1).Value)
            drForm10E("TotalIncome2") = Val(sprAnnexureI_Sheet1.Cells(2, 1).Value)
            drForm10E("Tax1") = Val(sprAnnexureI_Sheet1.Cells(3, 1).Value)
            drForm10E("Tax2") = Val(sprAnnexureI_Sheet1.Cells(4, 1).Value)
            drForm10E("Tax3") = Val(sprAnnexureI_Sheet1.Cells(5, 1).Value)
            drForm10E("Tax4") = Val(sprAnnexureI_Sheet1.Cells(6, 1).Value)
            drForm10E("Relief") = Val(sprAnnexureI_Sheet1.Cells(7, 1).Value)

            ' Annexures II, IIA, III and IV each fill eight columns with the same suffix pattern:
            ' amount received, total income, tax on it, average rate, tax payable, items 10 and
            ' 11, and relief.
            drForm10E("GratuityReceivedAnxII") = Val(txtGratuityAnxII.Text)
            drForm10E("TotalIncome1AnxII") = Val(txtTotalIncAnxII.Text)
            drForm10E("TaxOnTotalIncome1AnxII") = Val(txtTaxAnxII.Text)
            drForm10E("AvgRateOfTax1AnxII") = Val(txtAvgRateAnxII.Text)
            drForm10E("TaxOnGratuity1AnxII") = Val(txtTaxPayableAnxII.Text)
            drForm10E("AvgOnAvgAnxII") = Val(txtItem10AnxII.Text)
            drForm10E("TaxOnGratuity2AnxII") = Val(txtItem11AnxII.Text)
            drForm10E("ReliefAnxII") = Val(txtReliefAnxII.Text)


            drForm10E("GratuityReceivedAnxIIA") = Val(txtGratuityAnxIIA.Text)
            drForm10E("TotalIncome1AnxIIA") = Val(txtTotalIncAnxIIA.Text)
            drForm10E("TaxOnTotalIncome1AnxIIA") = Val(txtTaxAnxIIA.Text)
            drForm10E("AvgRateOfTax1AnxIIA") = Val(txtAvgRateAnxIIA.Text)
            drForm10E("TaxOnGratuity1AnxIIA") = Val(txtTaxPayableAnxIIA.Text)
            drForm10E("AvgOnAvgAnxIIA") = Val(txtItem10AnxIIA.Text)
            drForm10E("TaxOnGratuity2AnxIIA") = Val(txtItem11AnxIIA.Text)
            drForm10E("ReliefAnxIIA") = Val(txtReliefAnxIIA.Text)

            ' Annexure III stores its compensation amount in the column named
            ' GratuityReceivedAnxIII, because the four annexures share one column naming scheme.
            drForm10E("GratuityReceivedAnxIII") = Val(txtCompensationAnxIII.Text)
            drForm10E("TotalIncome1AnxIII") = Val(txtTotalIncAnxIII.Text)
            drForm10E("TaxOnTotalIncome1AnxIII") = Val(txtTaxAnxIII.Text)
            drForm10E("AvgRateOfTax1AnxIII") = Val(txtAvgRateAnxIII.Text)
            drForm10E("TaxOnGratuity1AnxIII") = Val(txtTaxPayableAnxIII.Text)
            drForm10E("AvgOnAvgAnxIII") = Val(txtItem10AnxIII.Text)
            drForm10E("TaxOnGratuity2AnxIII") = Val(txtItem11AnxIII.Text)
            drForm10E("ReliefAnxIII") = Val(txtReliefAnxIII.Text)

            ' Annexure IV likewise stores the pension amount in GratuityReceivedAnxIV.
            drForm10E("GratuityReceivedAnxIV") = Val(txtPensionAnxIV.Text)
            drForm10E("TotalIncome1AnxIV") = Val(txtTotalIncAnxIV.Text)
            drForm10E("TaxOnTotalIncome1AnxIV") = Val(txtTaxAnxIV.Text)
            drForm10E("AvgRateOfTax1AnxIV") = Val(txtAvgRateAnxIV.Text)
            drForm10E("TaxOnGratuity1AnxIV") = Val(txtTaxPayableAnxIV.Text)
            drForm10E("AvgOnAvgAnxIV") = Val(txtItem10AnxIV.Text)
            drForm10E("TaxOnGratuity2AnxIV") = Val(txtItem11AnxIV.Text)
            drForm10E("ReliefAnxIV") = Val(txtReliefAnxIV.Text)


            ' Only a newly created row is added. A row loaded from the query already belongs to
            ' the table, and adding it again would raise an error.
            If dtForm10E.Rows.Count = 0 Then
                dtForm10E.Rows.Add(drForm10E)
            End If
            ' The same select text is passed with the table so Connect.UpdateDataSet can write the
            ' added or changed row back through it.
            Connect.UpdateDataSet(StrSql, dtForm10E)
        Else
            ' The MySQL branch builds the same query and the same field mapping as the SQL Server
            ' branch. A change to either branch has to be repeated in the other.
            StrSql = "Select * From Form10E Where AssesseeNo =" & intAssesseeNo.ToString & " And AY ='" & lblFY.Text & "'"
            dtForm10E = Connect.GetTable(StrSql)
            If dtForm10E.Rows.Count = 0 Then
                drForm10E = dtForm10E.NewRow()
            Else
                drForm10E = dtForm10E.Rows(0)
            End If
            drForm10E("AssesseeNo") = intAssesseeNo.ToString
            drForm10E("AY") = lblFY.Text
            drForm10E("Year") = txtYear.Text
            drForm10E("Name") = txtName.Text
            drForm10E("Address") = ""
            drForm10E("PAN") = txtPAN.Text
            drForm10E("ResidentialStatus") = cboResStatus.Text
            drForm10E("PreviousAY") = txtAY.Text

            drForm10E("SalArrears") = Val(txtSalArrears.Text)
            drForm10E("SalGratuity") = Val(txtSalGratuity.Text)
            drForm10E("SalTermination") = Val(txtSalTermination.Text)
            drForm10E("SalPention") = Val(txtSalPension.Text)
            drForm10E("VerificationName") = txtVerificationName.Text
            drForm10E("Place") = txtPlace.Text
            drForm10E("Date") = mskDate.Text

            drForm10E("TotalIncome1") = Val(sprAnnexureI_Sheet1.Cells(0, 1).Value)
            drForm10E("SalRecived") = Val(sprAnnexureI_Sheet1.Cells(1, 1).Value)
            drForm10E("TotalIncome2") = Val(sprAnnexureI_Sheet1.Cells(2, 1).Value)
            drForm10E("Tax1") = Val(sprAnnexureI_Sheet1.Cells(3, 1).Value)
            drForm10E("Tax2") = Val(sprAnnexureI_Sheet1.Cells(4, 1).Value)
            drForm10E("Tax3") = Val(sprAnnexureI_Sheet1.Cells(5, 1).Value)
            drForm10E("Tax4") = Val(sprAnnexureI_Sheet1.Cells(6, 1).Value)
            drForm10E("Relief") = Val(sprAnnexureI_Sheet1.Cells(7, 1).Value)

            drForm10E("GratuityReceivedAnxII") = Val(txtGratuityAnxII.Text)
            drForm10E("TotalIncome1AnxII") = Val(txtTotalIncAnxII.Text)
            drForm10E("TaxOnTotalIncome1AnxII") = Val(txtTaxAnxII.Text)
            drForm10E("AvgRateOfTax1AnxII") = Val(txtAvgRateAnxII.Text)
            drForm10E("TaxOnGratuity1AnxII") = Val(txtTaxPayableAnxII.Text)
            drForm10E("AvgOnAvgAnxII") = Val(txtItem10AnxII.Text)
            drForm10E("TaxOnGratuity2AnxII") = Val(txtItem11AnxII.Text)
            drForm10E("ReliefAnxII") = Val(txtReliefAnxII.Text)


            drForm10E("GratuityReceivedAnxIIA") = Val(txtGratuityAnxIIA.Text)
            drForm10E("TotalIncome1AnxIIA") = Val(txtTotalIncAnxIIA.Text)
            drForm10E("TaxOnTotalIncome1AnxIIA") = Val(txtTaxAnxIIA.Text)
            drForm10E("AvgRateOfTax1AnxIIA") = Val(txtAvgRateAnxIIA.Text)
            drForm10E("TaxOnGratuity1AnxIIA") = Val(txtTaxPayableAnxIIA.Text)
            drForm10E("AvgOnAvgAnxIIA") = Val(txtItem10AnxIIA.Text)
            drForm10E("TaxOnGratuity2AnxIIA") = Val(txtItem11AnxIIA.Text)
            drForm10E("ReliefAnxIIA") = Val(txtReliefAnxIIA.Text)

            drForm10E("GratuityReceivedAnxIII") = Val(txtCompensationAnxIII.Text)
            drForm10E("TotalIncome1AnxIII") = Val(txtTotalIncAnxIII.Text)
            drForm10E("TaxOnTotalIncome1AnxIII") = Val(txtTaxAnxIII.Text)
            drForm10E("AvgRateOfTax1AnxIII") = Val(txtAvgRateAnxIII.Text)
            drForm10E("TaxOnGratuity1AnxIII") = Val(txtTaxPayableAnxIII.Text)
            drForm10E("AvgOnAvgAnxIII") = Val(txtItem10AnxIII.Text)
            drForm10E("TaxOnGratuity2AnxIII") = Val(txtItem11AnxIII.Text)
            drForm10E("ReliefAnxIII") = Val(txtReliefAnxIII.Text)

            drForm10E("GratuityReceivedAnxIV") = Val(txtPensionAnxIV.Text)
            drForm10E("TotalIncome1AnxIV") = Val(txtTotalIncAnxIV.Text)
            drForm10E("TaxOnTotalIncome1AnxIV") = Val(txtTaxAnxIV.Text)
            drForm10E("AvgRateOfTax1AnxIV") = Val(txtAvgRateAnxIV.Text)
            drForm10E("TaxOnGratuity1AnxIV") = Val(txtTaxPayableAnxIV.Text)
            drForm10E("AvgOnAvgAnxIV") = Val(txtItem10AnxIV.Text)
            drForm10E("TaxOnGratuity2AnxIV") = Val(txtItem11AnxIV.Text)
            drForm10E("ReliefAnxIV") = Val(txtReliefAnxIV.Text)

            ' As above, the new row is added only when the query found nothing.
            If dtForm10E.Rows.Count = 0 Then
                dtForm10E.Rows.Add(drForm10E)
            End If
            ' Writes the inserted or edited row back using the same select text.
            Connect.UpdateDataSet(StrSql, dtForm10E)
        End If
L0:
        Exit Sub
' Any failure while loading, filling or saving shows the description and exits through L0.
' Whatever was already written to the in-memory row is not persisted if the update itself failed.
L1:
        MsgBox("Error at frmForm10E : SaveForm10E " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub
End Class
