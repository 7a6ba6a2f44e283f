' Drives a bulk return grid on a FarPoint Spread sheet. LoadData binds saved BulkITR1 rows for the
' current assessee number and AY to sprITR_Sheet1, and SalaryTaxCalculation fills the derived
' columns of one row from its income and deduction cells. Column positions follow the order of
' LoadData's column list, so index 7 is DOB, 14 State, 26 TaxStatus, 30 GrossTotal, 50
' TotalTaxableIncome and 77 SeniorCitizen. CreateTable builds the table those rows come from,
' through the shared strsql field and the cnTPIT connection. The load handler also fills
' sprValidation_Sheet1 with GSTRate records grouped by MainGoods, and the picture-box handlers
' write the active sheet to, or read a sheet from, a fixed file path.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Drawing.Printing
Imports System.Data.Sql
Imports System.Net.Mail
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class frmBulkITR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Derives the computed columns of one grid row in a fixed sequence. Each result is written to
    ''' its cell and later read back with Val, so each step sees the value an earlier step just
    ''' stored; reordering the steps would make them read stale cells.
    ''' </summary>
    Private Sub SalaryTaxCalculation(ByVal intRow As Long)
        Dim dblTaxPayable As Double
        ' GrossTotal (30) is Salary plus HouseProperty plus OtherSource (27 to 29).
        sprITR_Sheet1.Cells(intRow, 30).Value = (Val(sprITR_Sheet1.Cells(intRow, 27).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 28).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 29).Value))
        ' DedTotal (49) sums the eighteen deduction cells 31 through 48.
        sprITR_Sheet1.Cells(intRow, 49).Value = Val((sprITR_Sheet1.Cells(intRow, 31).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 32).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 33).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 34).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 35).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 36).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 37).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 38).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 39).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 40).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 41).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 42).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 43).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 44).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 45).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 46).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 47).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 48).Value))
        ' TotalTaxableIncome (50) is gross less deductions. It goes negative when deductions
        ' exceed gross; then no slab branch below fires and the tax stays 0.
        sprITR_Sheet1.Cells(intRow, 50).Value = Val((sprITR_Sheet1.Cells(intRow, 30).Value)) - Val((sprITR_Sheet1.Cells(intRow, 49).Value))


        Dim dblTotalIncome As Double
        dblTotalIncome = Val(sprITR_Sheet1.Cells(intRow, 50).Value)

        ' The category comes from the first four characters of strAY and the DOB cell (7). It is
        ' stored in column 77 and then drives the slab choice below.
        sprITR_Sheet1.Cells(intRow, 77).Text = Me.CheckSeniorCitizen(Microsoft.VisualBasic.Left(strAY, 4), sprITR_Sheet1.Cells(intRow, 7).Text)

        ' Default slabs: income above 250,000 is taxed at 10% up to 500,000, at 20% up to
        ' 1,000,000, and at 30% beyond.
        Dim dblSlab2Amount As Long = 1000000
        Dim dblSlab2Rate As Double = 0.3

        Dim dblSlab1Amount As Long = 500000
        Dim dblSlab1Rate As Double = 0.2

        Dim dblSlab0Amount As Long = 250000
        Dim dblSlab0Rate As Double = 0.1

        ' Only the lower limits move. Senior citizens start at 300,000. Very senior citizens start
        ' at 500,000, which equals the second limit, so their 10% band is empty. Matching is on
        ' exact text, so any other text, including blank, falls to the default 250,000.
        Select Case sprITR_Sheet1.Cells(intRow, 77).Text
            Case "Senior Citizen"
                dblSlab0Amount = 300000
                dblSlab1Amount = 500000
            Case "V.Senior Citizen"
                dblSlab0Amount = 500000
                dblSlab1Amount = 500000
            Case Else
                dblSlab0Amount = 250000
        End Select


        Dim dblSlab1GrantAmount As Long = 10000000
        Dim strSlab1AverageGrantRate As String = 10
        Dim dblSlab2GrantAmount As Long = 10000000
        Dim strSlab2AverageGrantRate As String = 5

        ' Each band is taxed at its own rate. With default limits, income 800,000 gives (800,000 -
        ' 500,000) x 0.2 = 60,000 plus (500,000 - 250,000) x 0.1 = 25,000, a tax of 85,000. Income
        ' 1,200,000 gives 60,000 + 100,000 + 25,000 = 185,000. At or below the lower limit,
        ' dblTaxPayable keeps its default 0.
        If dblTotalIncome > dblSlab2Amount Then
            dblTaxPayable = ((dblTotalIncome - dblSlab2Amount) * dblSlab2Rate) + ((dblSlab2Amount - dblSlab1Amount) * dblSlab1Rate) + ((dblSlab1Amount - dblSlab0Amount) * dblSlab0Rate)
        Else
            If dblTotalIncome > dblSlab1Amount Then
                dblTaxPayable = (dblTotalIncome - dblSlab1Amount) * dblSlab1Rate + ((dblSlab1Amount - dblSlab0Amount) * dblSlab0Rate)
            Else
                If dblTotalIncome > dblSlab0Amount Then
                    dblTaxPayable = (dblTotalIncome - dblSlab0Amount) * dblSlab0Rate
                End If
            End If
        End If
        ' TaxPayable (51) is stored rounded through RoundNumberToNearest10. The unrounded figure
        ' stays in dblTaxPayable and is what the rebate check below uses.
        sprITR_Sheet1.Cells(intRow, 51).Value = RoundNumberToNearest10(dblTaxPayable)

        Dim lngAmount1 As Double
        ' The rebate (52) applies only when taxable income is at most 500,000, and it is capped at
        ' 5,000. With default limits, income 300,000 gives a tax of 5,000 and a rebate of 5,000,
        ' so TaxAfterRebate is 0. Income 290,000 gives 4,000 and 4,000.
        If dblTotalIncome <= 500000 Then
            lngAmount1 = IIf(dblTaxPayable > 5000, 5000, dblTaxPayable)
        Else
            lngAmount1 = 0
        End If
        sprITR_Sheet1.Cells(intRow, 52).Value = lngAmount1
        ' TaxAfterRebate (53) is the rounded tax less the rebate.
        sprITR_Sheet1.Cells(intRow, 53).Value = (Val(sprITR_Sheet1.Cells(intRow, 51).Value)) - (Val(sprITR_Sheet1.Cells(intRow, 52).Value))

        Dim lngAmount2 As Double
        lngAmount2 = Val(sprITR_Sheet1.Cells(intRow, 53).Value)

        Dim dblBECSlab1Amount As Long = 10000000
        Dim strBECSlab1Rate As String = "15"
        Dim dblBECSlab2Amount As Long = 100000000
        Dim strBECSlab2Rate As String = "15"
        Dim dblBEC As Double
        ' Surcharge (54) applies only above 10,000,000 of taxable income, at 15% of the tax after
        ' rebate; the rate string goes through Val and is divided by 100. A tax after rebate of
        ' 3,000,000 gives 450,000. Otherwise the surcharge is 0.
        If dblTotalIncome > dblBECSlab1Amount Then
            dblBEC = lngAmount2 * (Val(strBECSlab1Rate) / 100)
            If dblTotalIncome >= 1000010 And dblTotalIncome <= 1037310 Then
                Dim dblMarginAmount As Double = (dblTotalIncome - 1000000) * 0.7
                If dblMarginAmount < dblBEC Then
                    dblBEC = dblMarginAmount
                End If
            End If
        Else
            dblBEC = 0
        End If
        sprITR_Sheet1.Cells(intRow, 54).Value = dblBEC
        ' Cess (55) is 3% of tax after rebate plus surcharge. Math.Round gives a whole number,
        ' with midpoints going to the even value. For 85,000 and no surcharge it is 2,550, and
        ' TotTaxPayable (56) becomes 87,550.
        sprITR_Sheet1.Cells(intRow, 55).Value = System.Math.Round((Val(sprITR_Sheet1.Cells(intRow, 53).Value) + Val(sprITR_Sheet1.Cells(intRow, 54).Value)) * 0.03)
        sprITR_Sheet1.Cells(intRow, 56).Value = (Val(sprITR_Sheet1.Cells(intRow, 53).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 54).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 55).Value))
        ' BalanceTaxRelief (58) subtracts Relief89 (57), which is taken as entered and not
        ' computed here.
        sprITR_Sheet1.Cells(intRow, 58).Value = (Val(sprITR_Sheet1.Cells(intRow, 56).Value)) - (Val(sprITR_Sheet1.Cells(intRow, 57).Value))

        ' TaxAndInterest (62) adds the three interest cells 59 to 61, which are also user-entered.
        sprITR_Sheet1.Cells(intRow, 62).Value = (Val(sprITR_Sheet1.Cells(intRow, 58).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 59).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 60).Value)) + (Val(sprITR_Sheet1.Cells(intRow, 61).Value))

        ' The balance is compared with TaxDeducted (63). A positive balance goes to AmountPayable
        ' (64) and a negative one to AmountRefundable (65), with the other set to 0, and TaxStatus
        ' (26) gets the matching label. Equal amounts give both 0 and "Nil Return". For example,
        ' 87,550 due with 90,000 deducted gives 2,450 refundable.
        If (Val(sprITR_Sheet1.Cells(intRow, 62).Value) - Val(sprITR_Sheet1.Cells(intRow, 63).Value)) > 0 Then
            sprITR_Sheet1.Cells(intRow, 64).Value = (Val(sprITR_Sheet1.Cells(intRow, 62).Value)) - (Val(sprITR_Sheet1.Cells(intRow, 63).Value))
            sprITR_Sheet1.Cells(intRow, 65).Value = 0
            sprITR_Sheet1.Cells(intRow, 26).Text = "Tax Payable"
        Else
            If (Val(sprITR_Sheet1.Cells(intRow, 63).Value) - Val(sprITR_Sheet1.Cells(intRow, 62).Value)) > 0 Then
                sprITR_Sheet1.Cells(intRow, 65).Value = (Val(sprITR_Sheet1.Cells(intRow, 63).Value)) - (Val(sprITR_Sheet1.Cells(intRow, 62).Value))
                sprITR_Sheet1.Cells(intRow, 64).Value = 0
                sprITR_Sheet1.Cells(intRow, 26).Text = "Tax Refundable"
            Else
                sprITR_Sheet1.Cells(intRow, 65).Value = 0
                sprITR_Sheet1.Cells(intRow, 64).Value = 0
                sprITR_Sheet1.Cells(intRow, 26).Text = "Nil Return"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a sheet row when Advance fires in the forward direction, so entry can carry on past the
    ''' last row.
    ''' </summary>
    Private Sub sprITR_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR.Advance
        If e.AdvanceNext = True Then
            sprITR_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Opens as a maximized MDI child of frmMain. It makes column 14 (State) an editable dropdown
    ''' over arrStateList showing up to ten items, then builds the validation sheet.
    ''' </summary>
    Private Sub frmBulkITR1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = frmMain
        Me.WindowState = FormWindowState.Maximized
        Dim typMainGoodsCombo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        typMainGoodsCombo.Items = arrStateList
        typMainGoodsCombo.MaxDrop = 10
        typMainGoodsCombo.ListOffset = 0
        typMainGoodsCombo.ListWidth = 0
        typMainGoodsCombo.Editable = True
        sprITR_Sheet1.Columns(14).CellType = typMainGoodsCombo

        ' GSTRate rows are sorted by MainGoods so that records of one group arrive together.
        ' intCol is the next free validation row, and row intCol - 1 is the last row written.
        Dim strSql As String
        strSql = "select * from GSTRate order by MainGoods"
        Dim dt As DataTable = Connect.GetTable(strSql)
        Dim intCol As Short
        Dim boolFound As Boolean
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            ' Keeps at least one spare row beyond intCol before writing, since the branches below
            ' may write to row intCol.
            If intCol >= sprValidation_Sheet1.RowCount - 1 Then
                sprValidation_Sheet1.RowCount += 1
            End If
            boolFound = False
            If i = 0 Then
                sprValidation_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("MainGoods").ToString
                sprValidation_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("Nil").ToString & "-" & dt.Rows(i).Item("HSN").ToString
                sprValidation_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("SlabRate1").ToString
                sprValidation_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("SlabRate2").ToString
                sprValidation_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("SlabRate3").ToString
                sprValidation_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("SlabRate4").ToString
                intCol = intCol + 1
            Else
                ' Same group as the last written row. Each slab rate fills that row's cell if it
                ' is blank; otherwise it goes into row intCol and sets boolFound, which moves
                ' intCol on. A differing Nil-HSN pair is written to row intCol but does not
                ' advance by itself. With two "A" records, the second one's rates land in row 1
                ' and intCol becomes 2. Row 1's column 0 stays blank, so a third "A" record
                ' compares against a blank and starts a new row 2.
                If sprValidation_Sheet1.Cells(intCol - 1, 0).Text = dt.Rows(i).Item("MainGoods").ToString Then
                    sprValidation_Sheet1.Cells(intCol - 1, 0).Text = dt.Rows(i).Item("MainGoods").ToString
                    If sprValidation_Sheet1.Cells(intCol - 1, 2).Text <> dt.Rows(i).Item("Nil").ToString & "-" & dt.Rows(i).Item("HSN").ToString Then
                        sprValidation_Sheet1.Cells(intCol, 2).Text = dt.Rows(i).Item("Nil").ToString & "-" & dt.Rows(i).Item("HSN").ToString
                    End If
                    If sprValidation_Sheet1.Cells(intCol - 1, 4).Text = "" Then
                        sprValidation_Sheet1.Cells(intCol - 1, 4).Text = dt.Rows(i).Item("SlabRate1").ToString
                    Else
                        sprValidation_Sheet1.Cells(intCol, 4).Text = dt.Rows(i).Item("SlabRate1").ToString
                        boolFound = True
                    End If
                    If sprValidation_Sheet1.Cells(intCol - 1, 6).Text = "" Then
                        sprValidation_Sheet1.Cells(intCol - 1, 6).Text = dt.Rows(i).Item("SlabRate2").ToString
                    Else
                        sprValidation_Sheet1.Cells(intCol, 6).Text = dt.Rows(i).Item("SlabRate2").ToString
                        boolFound = True
                    End If
                    If sprValidation_Sheet1.Cells(intCol - 1, 8).Text = "" Then
                        sprValidation_Sheet1.Cells(intCol - 1, 8).Text = dt.Rows(i).Item("SlabRate3").ToString
                    Else
                        sprValidation_Sheet1.Cells(intCol, 8).Text = dt.Rows(i).Item("SlabRate3").ToString
                        boolFound = True
                    End If
                    If sprValidation_Sheet1.Cells(intCol - 1, 10).Text = "" Then
                        sprValidation_Sheet1.Cells(intCol - 1, 10).Text = dt.Rows(i).Item("SlabRate4").ToString
                    Else
                        sprValidation_Sheet1.Cells(intCol, 10).Text = dt.Rows(i).Item("SlabRate4").ToString
                        boolFound = True
                    End If
                    If boolFound Then
                        intCol = intCol + 1
                    End If
                Else
                    ' A new MainGoods value puts the full record into a fresh row and advances
                    ' intCol.
                    sprValidation_Sheet1.Cells(intCol, 0).Text = dt.Rows(i).Item("MainGoods").ToString
                    sprValidation_Sheet1.Cells(intCol, 2).Text = dt.Rows(i).Item("Nil").ToString & "-" & dt.Rows(i).Item("HSN").ToString
                    sprValidation_Sheet1.Cells(intCol, 4).Text = dt.Rows(i).Item("SlabRate1").ToString
                    sprValidation_Sheet1.Cells(intCol, 6).Text = dt.Rows(i).Item("SlabRate2").ToString
                    sprValidation_Sheet1.Cells(intCol, 8).Text = dt.Rows(i).Item("SlabRate3").ToString
                    sprValidation_Sheet1.Cells(intCol, 10).Text = dt.Rows(i).Item("SlabRate4").ToString
                    intCol = intCol + 1
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Writes the active sheet as HTML, through SaveHtml, to a fixed path on drive C.
    ''' </summary>
    Private Sub picExport_Click(sender As Object, e As EventArgs) Handles picExport.Click
        Dim strFile As String
        strFile = "C:\NewITR.xlsx"

        sprITR.ActiveSheet.SaveHtml(strFile)

    End Sub
    ''' <summary>
    ''' Reads all rows of the worksheet named NewITR, from the fixed workbook path, into a local
    ''' DataTable through the Jet OLE DB provider.
    ''' </summary>
    Private Sub picImport_Click(sender As Object, e As EventArgs) Handles picImport.Click
        Dim dt As New DataTable
        Dim strExcelFile As String
        Dim strExcelConn As String
        Dim strSql As String
        strExcelFile = "C:\NewITR.xlsx"

        ' Excel 8.0 in Extended Properties tells Jet to read the file as a workbook; the bracketed
        ' name in the query selects the worksheet.
        strExcelConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & strExcelFile & "';Extended Properties=Excel 8.0;"

        Dim cnxls As OleDbConnection
        Dim adaxls As OleDbDataAdapter

        cnxls = New OleDbConnection(strExcelConn)
        cnxls.Open()

        strSql = "SELECT * FROM ['NewITR']"
        adaxls = New OleDbDataAdapter(strSql, strExcelConn)
        adaxls.Fill(dt)
    End Sub
    ''' <summary>
    ''' Creates BulkITR1 with an identity RowId as the clustered primary key and a required
    ''' AssesseeNo. The remaining return fields are nullable text or numeric(18,0) columns. On Error
    ''' Resume Next means any error, such as the table already existing, passes silently to the next
    ''' statement.
    ''' </summary>
    Private Sub CreateTable()
        On Error Resume Next
        strsql = "CREATE TABLE [dbo].[BulkITR1] (RowId [bigint] IDENTITY(1,1) NOT NULL,[AssesseeNo] [bigint] NOT NULL,AY [nvarchar](20) NULL," _
            & "FileGeneration [nvarchar](20) NULL,FName [nvarchar](Max) NULL,MName [nvarchar](Max) NULL,LName [nvarchar](Max) NULL,PAN [nvarchar](Max) NULL,Sex [nvarchar](Max) NULL," _
            & "DOB [nvarchar](Max) NULL,Ward [nvarchar](Max) NULL,Flat [nvarchar](Max) NULL,Building [nvarchar](Max) NULL,Road [nvarchar](Max) NULL," _
            & "Area [nvarchar](Max) NULL,Town [nvarchar](Max) NULL,State [nvarchar](Max) NULL,Pin [nvarchar](Max) NULL,EmailId [nvarchar](Max) NULL," _
            & "STD [nvarchar](Max) NULL,Phone [nvarchar](Max) NULL,MobileNo1 [nvarchar](Max) NULL,MobileNo2 [nvarchar](Max) NULL,AdharNo [nvarchar](Max) NULL," _
            & "EmployerType [nvarchar](Max) NULL,FilingCode [nvarchar](Max) NULL,ReturnType [nvarchar](50) NULL,ResidentialStatus [nvarchar](20) NULL," _
            & "TaxStatus [nvarchar](200) NULL,Salary [numeric](18, 0) NULL,HouseProperty [numeric](18, 0) NULL,OtherSource [numeric](18, 0) NULL," _
            & "GrossTotal [numeric](18, 0) NULL,Ded80C [numeric](18, 0) NULL,Ded80CCC [numeric](18, 0) NULL,Ded80CCD1 [numeric](18, 0) NULL,Ded80CCD1B [numeric](18, 0) NULL,Ded80CCD2 [numeric](18, 0) NULL," _
            & "Ded80CCG [numeric](18, 0) NULL,Ded80D [numeric](18, 0) NULL,Ded80DD [numeric](18, 0) NULL,Ded80DDB [numeric](18, 0) NULL,Ded80E [numeric](18, 0) NULL," _
            & "Ded80G [numeric](18, 0) NULL,Ded80GG [numeric](18, 0) NULL,Ded80GGA [numeric](18, 0) NULL,Ded80GGC [numeric](18, 0) NULL,Ded80RRB [numeric](18, 0) NULL, Ded80QQB [numeric](18, 0) NULL,Ded80TTA [numeric](18, 0) NULL,Ded80U [numeric](18, 0) NULL,DedTotal [numeric](18, 0) NULL," _
            & "TotalTaxableIncome [numeric](18, 0) NULL ,TaxPayable [numeric](18, 0) NULL,Refund87 [numeric](18, 0) NULL,TaxAfterRebate [numeric](18, 0) NULL,Surcharge [numeric](18, 0) NULL," _
            & "EduCess [numeric](18, 0) NULL,TotTaxPayable [numeric](18, 0) NULL,Relief89 [numeric](18, 0) NULL," _
            & "BalanceTaxRelief [numeric](18, 0) NULL,InterestA [numeric](18, 0) NULL,InterestB [numeric](18, 0) NULL," _
            & "InterestC [numeric](18, 0) NULL,TaxAndInterest [numeric](18, 0) NULL,TaxDeducted [numeric](18, 0) NULL,AmountPayable [numeric](18, 0) NULL," _
            & "AmountRefundable [numeric](18, 0) NULL,TAN [nvarchar](Max) NULL,EmployerName [nvarchar](Max) NULL,IncomeChargeableSalary [nvarchar](Max) NULL,ExemptIncome [nvarchar](Max) NULL,VerName [nvarchar](Max) NULL,VerFatherName [nvarchar](Max) NULL,VerPlace [nvarchar](Max) NULL,VerDate[nvarchar](Max) NULL,BankName [nvarchar](Max) NULL,Ifsc [nvarchar](Max) NULL,AccountNo [nvarchar](Max) NULL,SeniorCitizen [nvarchar](Max) NULL CONSTRAINT [PK_BulkITR1] PRIMARY KEY CLUSTERED([RowId] Asc))"
        ' Opens the shared connection only when it is closed, so a connection that is already open
        ' is reused.
        If cnTPIT.State = ConnectionState.Closed Then cnTPIT.Open()
        Dim cmdCreateTable As New SqlCommand(strsql, cnTPIT)
        cmdCreateTable.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Binds saved rows for the current intAssesseeNo and strAY to the grid. The order of
    ''' strColCaption fixes the column indexes that SalaryTaxCalculation reads and writes.
    ''' </summary>
    Private Sub LoadData()
        Dim strColCaption As String
        strColCaption = "RowId ,FileGeneration ,FName ,MName ,LName ,PAN ,Sex ,DOB ,Ward ,Flat ,Building ,Road ,Area ,Town ," _
           & "State ,Pin ,EmailId ,STD ,Phone ,MobileNo1 ,MobileNo2 ,AdharNo ,EmployerType ,FilingCode ," _
           & "ReturnType ,ResidentialStatus ,TaxStatus ,Salary ,HouseProperty ,OtherSource ,GrossTotal ,Ded80C ,Ded80CCC ," _
           & "Ded80CCD1,Ded80CCD1B  ,Ded80CCD2 ,Ded80D ,Ded80DD,Ded80DDB ,Ded80E,Ded80G ,Ded80GG ,Ded80GGA,Ded80GGC ,Ded80U,Ded80RRB ,Ded80QQB ,Ded80CCG,Ded80TTA ,DedTotal ,TotalTaxableIncome ," _
           & "TaxPayable ,Refund87 ,TaxAfterRebate ,Surcharge ,EduCess ,TotTaxPayable ,Relief89 ,BalanceTaxRelief ,InterestA ,InterestB ,InterestC ,TaxAndInterest ,TaxDeducted ,AmountPayable ,AmountRefundable ," _
           & "TAN ,EmployerName ,IncomeChargeableSalary ,ExemptIncome ,VerName ,VerFatherName ,VerPlace ,VerDate,BankName ,Ifsc ,AccountNo ,SeniorCitizen"

        ' Single quotes in strAY are doubled so the year stays one SQL string literal;
        ' intAssesseeNo goes in as its number text.
        strsql = "Select " & strColCaption & " from BulkITR1 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "'"
        Dim dt As DataTable
        dt = Connect.GetTable(strsql)
        sprITR_Sheet1.DataSource = dt
        ' One row beyond the data is left blank for new entry; with no saved rows, the sheet has
        ' just that one row.
        sprITR_Sheet1.RowCount = dt.Rows.Count + 1
    End Sub
End Class
