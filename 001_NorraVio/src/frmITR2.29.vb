' Fills the deduction part of the frmITR2 form from the database for the assessee in intAssesseeNo
' and the year in strAY. It then scales back the allowable amounts when their total exceeds a
' ceiling. Each row of the Deduction table is routed by its section code to a pair of gross and
' allowable controls. The 80CCE and 80D rows also pull detail rows from Investment80CCE and
' Deduction80D through either the SQL Server or the MySQL connection, chosen by blnIsMySql. The
' ceiling comes from the first row of dtTaxDetails, so that table must be loaded before this runs,
' and the shared strsql buffer is overwritten by every query.
Option Explicit On

Imports Microsoft.Office.Interop
Imports DITRModule
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each deduction row is read once and written straight into the controls. Controls for
    ''' sections with no row keep whatever text they already held.
    ''' </summary>
    Private Sub FillDeductionDetails()

        ' Any runtime error jumps to Err_Handler, which logs and reports it and then leaves the
        ' method. This includes a failed query or a missing dtTaxDetails row. Fields filled before
        ' the error keep their new values.
        On Error GoTo Err_Handler

        Dim i As Int16 = 0

        ' These are running totals for the 80CCE detail rows, split three ways by description:
        ' ordinary investments, items marked 80CCD(1) and items marked 80CCC. They are Long, so
        ' each Double sum produced by adding a Val result is rounded to a whole number on
        ' assignment.
        Dim str80CCE As Long
        Dim str80CCD1B As Long
        Dim str80CCD2 As Long

        ' The assessee number is concatenated into the SQL and the year is embedded in quotes.
        ' GetTable returns the rows as a DataTable, which is disposed after the loop.
        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim objDT As DataTable = GetTable(strsql)
        For i = 0 To objDT.Rows.Count - 1
            ' The section code is the text before the first hyphen, trimmed, so a value such as
            ' "80D - Health" matches Case "80D". A value with no hyphen is used whole, and codes
            ' not listed below are skipped.
            Select Case objDT.Rows(i).Item("Deduction").ToString.Split("-").ElementAt(0).Trim
                ' For 80CCE the amounts are not taken from the Deduction row itself. Its three
                ' totals are rebuilt from the Investment80CCE detail rows, and the caps are worked
                ' out here.
                Case "80CCE"

                    'Get the 80C, 80CCC and 80CCD(1) Amount in the Investment80CCE 
                    If blnIsMySql = False Then
                        strsql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY"
                        Dim strDesc As String = ""
                        ' The shared connection is opened only when it is not already open, and
                        ' this method does not close it, so later queries reuse it.
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        Dim cmdInvestment80CCE As New SqlCommand(strsql, cnTPIT)
                        ' If(strAY, "") sends an empty string instead of Nothing when strAY is
                        ' unset.
                        cmdInvestment80CCE.Parameters.AddWithValue("@AY", If(strAY, ""))
                        Dim drInvestment80CCE As SqlDataReader
                        drInvestment80CCE = cmdInvestment80CCE.ExecuteReader
                        If drInvestment80CCE.HasRows = True Then
                            Do While drInvestment80CCE.Read()
                                strDesc = drInvestment80CCE.Item("InvestmentDesc").ToString
                                ' The 80CCD(1) test comes first, so a description containing both
                                ' markers counts as 80CCD(1). Descriptions with neither marker go
                                ' to the 80C total. Val turns a blank or non-numeric amount into
                                ' 0.
                                If strDesc.Contains("80CCD(1)") = True Then
                                    str80CCD1B = str80CCD1B + Val(drInvestment80CCE.Item("InvestmentAmt").ToString)
                                ElseIf strDesc.Contains("80CCC") = True Then
                                    str80CCD2 = str80CCD2 + Val(drInvestment80CCE.Item("InvestmentAmt").ToString)
                                Else
                                    str80CCE = str80CCE + Val(drInvestment80CCE.Item("InvestmentAmt").ToString)
                                End If
                            Loop
                        End If
                        drInvestment80CCE.Close()
                    Else

                        ' This branch runs the same query and three-way split as the SQL Server
                        ' branch, through the MySQL connection and a MySqlCommand parameter.
                        strsql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY"
                        Dim strDesc As String = ""
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        Dim cmdInvestment80CCE As New MySqlCommand(strsql, cnTPITMysql)
                        cmdInvestment80CCE.Parameters.AddWithValue("@AY", If(strAY, ""))
                        Dim drInvestment80CCE As MySqlDataReader
                        drInvestment80CCE = cmdInvestment80CCE.ExecuteReader
                        If drInvestment80CCE.HasRows = True Then
                            Do While drInvestment80CCE.Read()
                                strDesc = drInvestment80CCE.Item("InvestmentDesc").ToString
                                If strDesc.Contains("80CCD(1)") = True Then
                                    str80CCD1B = str80CCD1B + Val(drInvestment80CCE.Item("InvestmentAmt").ToString)
                                ElseIf strDesc.Contains("80CCC") = True Then
                                    str80CCD2 = str80CCD2 + Val(drInvestment80CCE.Item("InvestmentAmt").ToString)
                                Else
                                    str80CCE = str80CCE + Val(drInvestment80CCE.Item("InvestmentAmt").ToString)
                                End If
                            Loop
                        End If
                        drInvestment80CCE.Close()

                    End If

                    ' The gross 80C total is shown as summed, and the allowable part is capped at
                    ' 150000. For example, 175000 gross gives 150000 allowable, while 90000 stays
                    ' 90000.
                    txt80CAmt.Text = str80CCE
                    txt80CAllowable.Text = IIf(str80CCE > 150000, 150000, str80CCE)

                    ' The 80CCD(1) total is shown only when positive. Its allowable part is
                    ' limited to what the 80C total leaves of the 150000 ceiling. With 120000 in
                    ' 80C and 50000 here, the headroom is 30000, so 30000 is allowed; with 80C at
                    ' 150000 or more, 0 is allowed.
                    If str80CCD1B > 0 Then
                        txt80CCD1EmployeeAmt.Text = str80CCD1B
                        If str80CCE >= 150000 Then
                            str80CCD1B = 0
                        Else
                            str80CCD1B = If(str80CCD1B > (150000 - str80CCE), (150000 - str80CCE), str80CCD1B)
                        End If
                        txt80CCD1EmployeeAllowable.Text = If(str80CCE >= 150000, 0, str80CCD1B)
                    End If

                    ' The 80CCC-marked total gets the same headroom test, measured against the 80C
                    ' total alone, so the 80CCD(1) amount allowed above does not reduce it. When
                    ' positive, these values overwrite the 80CCC boxes, which an 80CCC Deduction
                    ' row also fills; whichever row is processed last wins.
                    If str80CCD2 > 0 Then
                        txt80CCCAmt.Text = str80CCD2
                        If str80CCE >= 150000 Then
                            str80CCD2 = 0
                        Else
                            str80CCD2 = If(str80CCD2 > (150000 - str80CCE), (150000 - str80CCE), str80CCD2)
                        End If
                        txt80CCCAllowable.Text = If(str80CCE >= 150000, 0, str80CCD2)
                    End If

                ' From here on, sections copy the stored gross and allowable amounts as they are,
                ' without recomputing caps.
                Case "80CCD1B"
                    txt80CCD1BAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80CCD1BAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                Case "80CCD(2)"
                    ' Only 80CCD(2) passes through Val, so a blank stored amount shows as 0 rather
                    ' than an empty box.
                    txt80CCD2EmployerAmt.Text = Val(objDT.Rows(i).Item("DedGrossAmt").ToString)
                    txt80CCD2EmployerAllowable.Text = Val(objDT.Rows(i).Item("DeductibleAmt").ToString)
                Case "80CCC"
                    txt80CCCAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80CCCAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                Case "80CCG"
                    txt80CCGAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80CCGAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                Case "80D"
                Dim str As String = ""
                Dim dr80D As SqlDataReader
                Dim dr80DMySql As MySqlDataReader

                Dim cmd80D As SqlCommand
                Dim cmd80DMySql As MySqlCommand

                ' Unlike the other queries, this one quotes the AssesseeNo value. The detail rows
                ' supply the type and amount for three items, matched by their exact Desc80D text.
                strsql = "select * from Deduction80D where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY=@AY"
                    If blnIsMySql = False Then
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        cmd80D = New SqlCommand(strsql, cnTPIT)
                        ' strAY.ToString is called directly, so a year of Nothing raises an error
                        ' here and control goes to Err_Handler.
                        cmd80D.Parameters.AddWithValue("@AY", strAY.ToString)
                        dr80D = cmd80D.ExecuteReader
                        If dr80D.HasRows = True Then
                            Do While dr80D.Read
                                str = dr80D.Item("Desc80D").ToString
                                ' Desc80D values other than the three listed are ignored, and a
                                ' repeated description overwrites the earlier one.
                                Select Case str
                                    Case "Mediclaim Insurance Premium"
                                        cbo80DHealthInsuranceType.Text = dr80D.Item("PremiumDesc").ToString()
                                        txt80DHealthInsuranceAmt.Text = Val(dr80D.Item("PremiumAmt").ToString)
                                    Case "Medical Expenditure"
                                        cbo80DMedicalExpenditureType.Text = dr80D.Item("PremiumDesc").ToString()
                                        txt80DMedicalExpenditureAmt.Text = Val(dr80D.Item("PremiumAmt").ToString)
                                    Case "Preventive Health CheckUp"
                                        cbo80DPreventiveHealthCheckupType.Text = dr80D.Item("PremiumDesc").ToString()
                                        txt80DPreventiveHealthCheckupAmt.Text = Val(dr80D.Item("PremiumAmt").ToString)
                                End Select

                            Loop
                        End If
                    dr80D.Close()
                    Else
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        cmd80DMySql = New MySqlCommand(strsql, cnTPITMysql)
                        cmd80DMySql.Parameters.AddWithValue("@AY", strAY.ToString)
                        dr80DMySql = cmd80DMySql.ExecuteReader
                        If dr80DMySql.HasRows = True Then
                            Do While dr80DMySql.Read
                                str = dr80DMySql.Item("Desc80D").ToString
                                Select Case str
                                    Case "Mediclaim Insurance Premium"
                                        cbo80DHealthInsuranceType.Text = dr80DMySql.Item("PremiumDesc").ToString()
                                        txt80DHealthInsuranceAmt.Text = Val(dr80DMySql.Item("PremiumAmt").ToString)
                                    Case "Medical Expenditure"
                                        cbo80DMedicalExpenditureType.Text = dr80DMySql.Item("PremiumDesc").ToString()
                                        txt80DMedicalExpenditureAmt.Text = Val(dr80DMySql.Item("PremiumAmt").ToString)
                                    Case "Preventive Health CheckUp"
                                        cbo80DPreventiveHealthCheckupType.Text = dr80DMySql.Item("PremiumDesc").ToString()
                                        txt80DPreventiveHealthCheckupAmt.Text = Val(dr80DMySql.Item("PremiumAmt").ToString)
                                End Select

                            Loop
                        End If
                    dr80DMySql.Close()
                    End If

                    ' The 80D allowable total comes from the Deduction row, not from the detail
                    ' rows just read.
                    txt80DAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                Case "80DD"
                    txt80DDAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80DDAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                    ' DedOtherInfo holds a flag as text. Exactly "True" selects index 2 of the
                    ' combo; anything else, including blank, selects index 1.
                    If objDT.Rows(i).Item("DedOtherInfo").ToString = "True" Then
                        cbo80DDType.SelectedIndex = 2
                    Else
                        cbo80DDType.SelectedIndex = 1
                    End If
                Case "80DDB"
                    txt80DDBAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80DDBAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                    ' For 80DDB the stored text is placed directly into the combo's Text.
                    cbo80DDBType.Text = objDT.Rows(i).Item("DedOtherInfo").ToString
                Case "80E"
                    txt80EAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80EAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                Case "80EE"
                    txt80EEAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80EEAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                Case "80G"
                    txt80GAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80GAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                Case "80GG"
                    txt80GGAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80GGAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                Case "80GGA"
                    txt80GGAAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80GGAAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                Case "80GGC"
                    txt80GGCAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80GGCAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                Case "80QQB"
                    txt80QQBAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80QQBAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                Case "80RRB"
                    txt80RRBAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80RRBAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                Case "80TTA"
                    txt80TTAAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80TTAAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                Case "80U"
                    txt80UAmt.Text = objDT.Rows(i).Item("DedGrossAmt").ToString
                    txt80UAllowable.Text = objDT.Rows(i).Item("DeductibleAmt").ToString
                    ' The same flag rule as 80DD applies: "True" gives index 2, and any other text
                    ' gives index 1.
                    If objDT.Rows(i).Item("DedOtherInfo").ToString = "True" Then
                        cbo80UType.SelectedIndex = 2
                    Else
                        cbo80UType.SelectedIndex = 1
                    End If
            End Select

        Next

        objDT.Dispose()
        Dim DeductionTotAmt As Double
        ' The ceiling adjustment runs only when the value in txtTotalDeductionAllowable is above
        ' DeductibleAmtTotal from the first dtTaxDetails row. Otherwise the loaded values stand.
        If Val(txtTotalDeductionAllowable.Text) > Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString) Then
            ' DeductionTotAmt starts as the ceiling and is spent on the allowable boxes in a fixed
            ' order, from 80C first to 80U last.
            DeductionTotAmt = Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString)
            ' At each step, a box holding at least what is left is cut to the remainder, and the
            ' remainder drops to 0; otherwise the box's full value is subtracted. With a ceiling
            ' of 160000 and 80C at 150000, 10000 is left. An 80D of 25000 is then cut to 10000,
            ' and every later box, blank ones included, is set to 0.
            If (Val(txt80CAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80CAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80CAllowable.Text)
            End If

            ' Boxes later in this chain are cut first, so the 80C family keeps its allowance
            ' longest.
            If (Val(txt80CCCAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80CCCAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80CCCAllowable.Text)
            End If

            If (Val(txt80CCD1EmployeeAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80CCD1EmployeeAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80CCD1EmployeeAllowable.Text)
            End If

            If (Val(txt80CCD1BAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80CCD1BAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80CCD1BAllowable.Text)
            End If

            If (Val(txt80CCD2EmployerAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80CCD2EmployerAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80CCD2EmployerAllowable.Text)
            End If

            If (Val(txt80CCGAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80CCGAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80CCGAllowable.Text)
            End If

            ' 80D is settled before 80DD through 80U, so those later sections absorb any shortfall
            ' first.
            If (Val(txt80DAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80DAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80DAllowable.Text)
            End If

            If (Val(txt80DDAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80DDAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80DDAllowable.Text)
            End If

            If (Val(txt80DDBAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80DDBAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80DDBAllowable.Text)
            End If

            If (Val(txt80EAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80EAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80EAllowable.Text)
            End If

            If (Val(txt80EEAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80EEAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80EEAllowable.Text)
            End If

            If (Val(txt80GAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80GAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80GAllowable.Text)
            End If

            If (Val(txt80GGAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80GGAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80GGAllowable.Text)
            End If

            If (Val(txt80GGAAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80GGAAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80GGAAllowable.Text)
            End If

            If (Val(txt80GGCAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80GGCAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80GGCAllowable.Text)
            End If

            If (Val(txt80QQBAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80QQBAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80QQBAllowable.Text)
            End If

            If (Val(txt80RRBAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80RRBAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80RRBAllowable.Text)
            End If

            If (Val(txt80TTAAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80TTAAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80TTAAllowable.Text)
            End If

            ' 80U is the last box settled. Any remainder left after it is not used, and each Text
            ' assignment receives the number converted to a string.
            If (Val(txt80UAllowable.Text) >= DeductionTotAmt And DeductionTotAmt >= 0) Then
                txt80UAllowable.Text = DeductionTotAmt
                DeductionTotAmt = 0
            Else
                DeductionTotAmt = DeductionTotAmt - Val(txt80UAllowable.Text)
            End If
        End If
' This is both the normal exit and the landing point after an error is reported.
Exit_Handler:
Exit Sub

Err_Handler:
' The fixed message identifies this method in the entry passed to ClsError.
Dim strMessage As String = "frmITR2 - FillDeduction()"
ClsError.LogError(strMessage)
ClsError.ReportErrors()
' Resume Exit_Handler clears the error state and leaves the Sub, so the caller sees no exception.
Resume Exit_Handler
    End Sub
End Class
