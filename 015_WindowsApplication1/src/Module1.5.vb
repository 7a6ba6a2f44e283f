' Computes tax amounts for an assessee: slab-based income tax picked by the module-level
' assessment-year string strAY, slab tax read from a per-year DataRow, a flat-rate tax, and
' capital-gains tax after brought-forward losses and unused basic limit are set off. The slab
' functions are plain arithmetic, reading only strAY, frmAssesseeIndex.txtDOB and the shared flag
' blnSlabRateCalculation, and they write the shared string strTaxSlabRateCalcNewRegime. The
' capital-gains routine reads the CurrSetOff, BfLossesSetOff, CGInstallmentBreakup and capitalGain
' tables through Connect, plus the in-memory dtTaxSlabAndRate and dtOption tables. It writes its
' buckets into frmTaxDetail.sprLTCG_Sheet1 and hands results back through ByRef parameters. Each
' routine that has an On Error handler jumps to its exit on any error, so a function returns 0 and
' the Sub leaves its outputs as they stood.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports MySql.Data.MySqlClient
Imports BriteRex.API21
Imports DITUtility.encryption
Imports DITUtility.errorLogging
Imports FarPoint.Win.Spread
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter
Imports OpenQA.Selenium
Imports Newtonsoft.Json
Imports System.ServiceProcess
Imports MySqlDBBackup.basicFunctions
Imports MySqlDBBackup.Backup
Imports System.Reflection
Imports DradaRio.clsInterest
Imports Newtonsoft.Json.Linq
Imports CrystalDecisions.CrystalReports.Engine
Imports Syncfusion.Pdf
Imports Syncfusion.Pdf.Parsing
Imports MySql.Data
Imports System.Web
Imports CrystalDecisions.ReportSource
Imports WAProAPI.Controls
Imports WAProAPI
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls.ListItem

Partial Module Module1

    ''' <summary>
    ''' Returns tax on Income from a progressive slab table picked by strAY, rounded to a whole
    ''' number. Each slab's rate applies only to the part of Income inside that slab. The nested Ifs
    ''' test the highest threshold first, so the first match adds the top partial slab plus every
    ''' full slab below it. Income at or below the lowest threshold leaves CalcTax at 0.
    ''' </summary>
    Function CalcIndTax_NewRegime(ByVal Income As Double) As Double
        ' An error anywhere before the final assignment jumps to Err_Handler, so the function
        ' returns its default of 0 and the caller gets no error.
        On Error GoTo Err_Handler
        Dim ValSlab4Income As Long = 0, ValSlab4Rate As Double = 0, ValSlab3Income As Long = 0, ValSlab3Rate As Double = 0
        Dim ValSlab2Income As Long = 0, ValSlab2Rate As Double = 0, ValSlab1Income As Long = 0, ValSlab1Rate As Double = 0

        Dim Slab5Amount As Double, Slab4Amount As Double, Slab3Amount As Double
        Dim Slab2Amount As Double, Slab1Amount As Double, CalcTax As Double

        Dim Slab5Rate As Double, Slab4Rate As Double, Slab3Rate As Double
        Dim Slab2Rate As Double, Slab1Rate As Double, strQuery As String

        ' strAY is compared as text. With values in the "YYYY-YY" form, the leading year digits
        ' decide the result, so "2027-28" also takes this branch and "2025-26" does not.
        If strAY >= "2026-27" Then
            ' In this branch the thresholds sit in the ValSlab*Income and Slab*Amount variables,
            ' in ascending order 400000, 800000, 1200000, 1600000, 2000000, 2400000, with rates 5,
            ' 10, 15, 20, 25 and 30 percent. Slab1Rate holds the top rate of 0.3, not the first
            ' slab's rate.
            ValSlab1Income = 400000 : ValSlab1Rate = 0.05
            ValSlab2Income = 800000 : ValSlab2Rate = 0.1
            ValSlab3Income = 1200000 : ValSlab3Rate = 0.15
            Slab4Amount = 1600000 : Slab4Rate = 0.2
            Slab2Amount = 2000000 : Slab2Rate = 0.25
            Slab3Amount = 2400000 : Slab1Rate = 0.3
            ' Example for Income 2500000: 100000*0.3 + 400000*0.25 + 400000*0.2 + 400000*0.15 +
            ' 400000*0.1 + 400000*0.05 = 30000 + 100000 + 80000 + 60000 + 40000 + 20000 = 330000.
            If Income > Slab3Amount Then
                CalcTax = ((Income - Slab3Amount) * Slab1Rate) + ((Slab3Amount - Slab2Amount) * Slab2Rate) + ((Slab2Amount - Slab4Amount) * Slab4Rate) + ((Slab4Amount - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                ' When the caller has set blnSlabRateCalculation, a readable breakdown is stored
                ' in the shared strTaxSlabRateCalcNewRegime. Each term is a slab width times its
                ' rate shown as a percent, and the last term uses the amount of Income above the
                ' matched threshold. Only this assessment-year branch builds that text.
                If blnSlabRateCalculation = True Then strTaxSlabRateCalcNewRegime = "[(0-" & ValSlab1Income.ToString & " * 0%)+(" & (ValSlab2Income - ValSlab1Income).ToString & "*" & (ValSlab1Rate * 100).ToString & "%)+(" & (ValSlab3Income - ValSlab2Income).ToString & "*" & (ValSlab2Rate * 100).ToString & "%)+(" & (Slab4Amount - ValSlab3Income).ToString & "*" & (ValSlab3Rate * 100).ToString & "%)+(" & (Slab2Amount - Slab4Amount).ToString & "*" & (Slab4Rate * 100).ToString & "%)+(" & (Slab3Amount - Slab2Amount).ToString & "*" & (Slab2Rate * 100).ToString & "%)+(" & (Income - Slab3Amount).ToString & "*" & (Slab1Rate * 100).ToString & "%)"
            Else
                If Income > Slab2Amount Then
                    CalcTax = ((Income - Slab2Amount) * Slab2Rate) + ((Slab2Amount - Slab4Amount) * Slab4Rate) + ((Slab4Amount - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                    If blnSlabRateCalculation = True Then strTaxSlabRateCalcNewRegime = "[(0-" & ValSlab1Income.ToString & " * 0%)+(" & (ValSlab2Income - ValSlab1Income).ToString & "*" & (ValSlab1Rate * 100).ToString & "%)+(" & (ValSlab3Income - ValSlab2Income).ToString & "*" & (ValSlab2Rate * 100).ToString & "%)+(" & (Slab4Amount - ValSlab3Income).ToString & "*" & (ValSlab3Rate * 100).ToString & "%)+(" & (Slab2Amount - Slab4Amount).ToString & "*" & (Slab4Rate * 100).ToString & "%)+(" & (Income - Slab2Amount).ToString & "*" & (Slab2Rate * 100).ToString & "%)"
                Else
                    ' Example for Income 1800000: (1800000-1600000)*0.2 + 400000*0.15 + 400000*0.1
                    ' + 400000*0.05 = 40000 + 60000 + 40000 + 20000 = 160000.
                    If Income > Slab4Amount Then
                        CalcTax = ((Income - Slab4Amount) * Slab4Rate) + ((Slab4Amount - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                        If blnSlabRateCalculation = True Then strTaxSlabRateCalcNewRegime = "[(0-" & ValSlab1Income.ToString & " * 0%)+(" & (ValSlab2Income - ValSlab1Income).ToString & "*" & (ValSlab1Rate * 100).ToString & "%)+(" & (ValSlab3Income - ValSlab2Income).ToString & "*" & (ValSlab2Rate * 100).ToString & "%)+(" & (Slab4Amount - ValSlab3Income).ToString & "*" & (ValSlab3Rate * 100).ToString & "%)+(" & (Income - Slab4Amount).ToString & "*" & (Slab4Rate * 100).ToString & "%)"
                    Else
                        If Income > ValSlab3Income Then
                            CalcTax = ((Income - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                            If blnSlabRateCalculation = True Then strTaxSlabRateCalcNewRegime = "[(0-" & ValSlab1Income.ToString & " * 0%)+(" & (ValSlab2Income - ValSlab1Income).ToString & "*" & (ValSlab1Rate * 100).ToString & "%)+(" & (ValSlab3Income - ValSlab2Income).ToString & "*" & (ValSlab2Rate * 100).ToString & "%)+(" & (Income - ValSlab3Income).ToString & "*" & (ValSlab3Rate * 100).ToString & "%)]"
                        Else
                            If Income > ValSlab2Income Then
                                CalcTax = ((Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                                If blnSlabRateCalculation = True Then strTaxSlabRateCalcNewRegime = "[(0-" & ValSlab1Income.ToString & " * 0%)+(" & (ValSlab2Income - ValSlab1Income).ToString & "*" & (ValSlab1Rate * 100).ToString & "%)+(" & (Income - ValSlab2Income).ToString & "*" & (ValSlab2Rate * 100).ToString & "%)"
                            Else
                                ' Income of 400000 or less matches no branch, so CalcTax stays 0
                                ' and strTaxSlabRateCalcNewRegime is not assigned here.
                                If Income > ValSlab1Income Then
                                    CalcTax = (Income - ValSlab1Income) * ValSlab1Rate
                                    If blnSlabRateCalculation = True Then strTaxSlabRateCalcNewRegime = "[(0-" & ValSlab1Income.ToString & " * 0%)+(" & (Income - ValSlab1Income).ToString & "*" & (ValSlab1Rate * 100).ToString & "%)"
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' This branch uses five thresholds, 300000, 700000, 1000000, 1200000 and 1500000, at
            ' 5, 10, 15, 20 and 30 percent. Slab2Rate carries the top rate here. No breakdown
            ' string is built.
            If strAY >= "2025-26" Then
                ValSlab1Income = 300000 : ValSlab1Rate = 0.05
                ValSlab2Income = 700000 : ValSlab2Rate = 0.1
                ValSlab3Income = 1000000 : ValSlab3Rate = 0.15
                Slab4Amount = 1200000 : Slab4Rate = 0.2
                Slab2Amount = 1500000 : Slab2Rate = 0.3
                If Income > Slab2Amount Then
                    CalcTax = ((Income - Slab2Amount) * Slab2Rate) + ((Slab2Amount - Slab4Amount) * Slab4Rate) + ((Slab4Amount - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                Else
                    ' Example for Income 1300000: 100000*0.2 + 200000*0.15 + 300000*0.1 +
                    ' 400000*0.05 = 20000 + 30000 + 30000 + 20000 = 100000.
                    If Income > Slab4Amount Then
                        CalcTax = ((Income - Slab4Amount) * Slab4Rate) + ((Slab4Amount - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                    Else
                        If Income > ValSlab3Income Then
                            CalcTax = ((Income - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                        Else
                            If Income > ValSlab2Income Then
                                CalcTax = ((Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                            Else
                                If Income > ValSlab1Income Then
                                    CalcTax = (Income - ValSlab1Income) * ValSlab1Rate
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' Thresholds here are 300000, 600000, 900000, 1200000 and 1500000 at 5, 10, 15, 20
                ' and 30 percent.
                If strAY >= "2024-25" Then

                    ValSlab1Income = 300000 : ValSlab1Rate = 0.05
                    ValSlab2Income = 600000 : ValSlab2Rate = 0.1
                    ValSlab3Income = 900000 : ValSlab3Rate = 0.15
                    Slab4Amount = 1200000 : Slab4Rate = 0.2
                    Slab2Amount = 1500000 : Slab2Rate = 0.3

                    ' Example for Income 1600000: 100000*0.3 + 300000*0.2 + 300000*0.15 +
                    ' 300000*0.1 + 300000*0.05 = 30000 + 60000 + 45000 + 30000 + 15000 = 180000.
                    If Income > Slab2Amount Then
                        CalcTax = ((Income - Slab2Amount) * Slab2Rate) + ((Slab2Amount - Slab4Amount) * Slab4Rate) + ((Slab4Amount - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                    Else
                        If Income > Slab4Amount Then
                            CalcTax = ((Income - Slab4Amount) * Slab4Rate) + ((Slab4Amount - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                        Else
                            If Income > ValSlab3Income Then
                                CalcTax = ((Income - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                            Else
                                If Income > ValSlab2Income Then
                                    CalcTax = ((Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                                Else
                                    If Income > ValSlab1Income Then
                                        CalcTax = (Income - ValSlab1Income) * ValSlab1Rate
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' Every strAY below "2024-25", including an empty string, uses six slabs:
                    ' 250000, 500000, 750000, 1000000, 1250000 and 1500000 at 5, 10, 15, 20, 25
                    ' and 30 percent.
                    ValSlab1Income = 250000 : ValSlab1Rate = 0.05
                    ValSlab2Income = 500000 : ValSlab2Rate = 0.1
                    ValSlab3Income = 750000 : ValSlab3Rate = 0.15
                    Slab4Amount = 1000000 : Slab4Rate = 0.2
                    Slab2Amount = 1250000 : Slab2Rate = 0.25
                    Slab3Amount = 1500000 : Slab1Rate = 0.3

                    If Income > Slab3Amount Then
                        CalcTax = ((Income - Slab3Amount) * Slab1Rate) + ((Slab3Amount - Slab2Amount) * Slab2Rate) + ((Slab2Amount - Slab4Amount) * Slab4Rate) + ((Slab4Amount - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                    Else
                        If Income > Slab2Amount Then
                            CalcTax = ((Income - Slab2Amount) * Slab2Rate) + ((Slab2Amount - Slab4Amount) * Slab4Rate) + ((Slab4Amount - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                        Else
                            If Income > Slab4Amount Then
                                CalcTax = ((Income - Slab4Amount) * Slab4Rate) + ((Slab4Amount - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                            Else
                                ' Example for Income 800000: 50000*0.15 + 250000*0.1 + 250000*0.05
                                ' = 7500 + 25000 + 12500 = 45000.
                                If Income > ValSlab3Income Then
                                    CalcTax = ((Income - ValSlab3Income) * ValSlab3Rate) + ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                                Else
                                    If Income > ValSlab2Income Then
                                        CalcTax = ((Income - ValSlab2Income) * ValSlab2Rate) + ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
                                    Else
                                        If Income > ValSlab1Income Then
                                            CalcTax = (Income - ValSlab1Income) * ValSlab1Rate
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Math.Round with no mode argument rounds halves to the even neighbour, so 12500.5 becomes
        ' 12500 and 12501.5 becomes 12502.
        CalcIndTax_NewRegime = System.Math.Round(CalcTax)
Exit_Function:
        Exit Function
Err_Handler:
        Resume Exit_Function
    End Function

    ''' <summary>
    ''' Three-slab progressive tax using thresholds and rates read from the CoOpSlab1..3 columns of
    ''' the given row. The rates are multiplied exactly as stored. When ItemArray is empty every
    ''' threshold and rate stays 0, so the result is 0. A missing or DBNull column makes the
    ''' conversion to Long fail, which takes the error handler and returns 0.
    ''' </summary>
    Private Function CalcCoOpSocityTax(ByVal Income As Double, ByVal TaxSlabAndRate As DataRow) As Double
        On Error GoTo Err_Handler
        Dim ValSlab3Income As Long = 0, ValSlab3Rate As Double = 0
        Dim ValSlab2Income As Long = 0, ValSlab2Rate As Double = 0, ValSlab1Income As Long = 0, ValSlab1Rate As Double = 0
        Dim Slab3Amount As Double, Slab2Amount As Double, Slab1Amount As Double
        Dim CalcTax As Double = 0

        If TaxSlabAndRate.ItemArray.Length > 0 Then
            ValSlab3Income = TaxSlabAndRate.Item("CoOpSlab3Income")
            ValSlab3Rate = Val(TaxSlabAndRate.Item("CoOpSlab3Rate"))
            ValSlab2Income = TaxSlabAndRate.Item("CoOpSlab2Income")
            ValSlab2Rate = Val(TaxSlabAndRate.Item("CoOpSlab2Rate"))
            ValSlab1Income = TaxSlabAndRate.Item("CoOpSlab1Income")
            ValSlab1Rate = Val(TaxSlabAndRate.Item("CoOpSlab1Rate"))
        End If
        ' Example with thresholds 10000, 20000 and 30000 at rates 0.1, 0.2 and 0.3, and Income
        ' 35000: 5000*0.3 + 10000*0.2 + 10000*0.1 = 1500 + 2000 + 1000 = 4500.
        If Income > ValSlab3Income Then
            CalcTax = ((Income - ValSlab3Income) * ValSlab3Rate) + _
            ((ValSlab3Income - ValSlab2Income) * ValSlab2Rate) + _
            ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
        Else
            If Income > ValSlab2Income Then
                CalcTax = ((Income - ValSlab2Income) * ValSlab2Rate) + _
                ((ValSlab2Income - ValSlab1Income) * ValSlab1Rate)
            Else
                If Income > ValSlab1Income Then
                    CalcTax = (Income - ValSlab1Income) * ValSlab1Rate
                End If
            End If
        End If
        CalcCoOpSocityTax = System.Math.Round(CalcTax)
Exit_Function:
        Exit Function
Err_Handler:
        Resume Exit_Function
    End Function
    ''' <summary>
    ''' Flat-rate tax with no slabs: 15 percent when strAY is "2024-25" or later and the date in
    ''' frmAssesseeIndex.txtDOB is on or after the date literal, otherwise 22 percent. For example,
    ''' 1000000 gives 150000 or 220000. There is no error handler, and VB And evaluates both sides,
    ''' so text in txtDOB that CDate cannot parse raises an error to the caller for any year.
    ''' </summary>
    Private Function CalcCoOpSocityNewRegimTax(ByVal Income As Double) As Double
        ' CDate reads both the text box and the literal with the current culture's date format.
        ' Which day "01/04/2023" means therefore depends on that format.
        If (strAY >= "2024-25") And CDate(frmAssesseeIndex.txtDOB.Text) >= CDate("01/04/2023") Then
            CalcCoOpSocityNewRegimTax = System.Math.Round(Income * 0.15)
        Else
            CalcCoOpSocityNewRegimTax = System.Math.Round(Income * 0.22)
        End If
    End Function

    ''' <summary>
    ''' Splits long-term gains into buckets, sets off brought-forward losses, and applies the 125000
    ''' exemption and any unused basic limit. It then returns the tax per rate through the ByRef
    ''' parameters and fills sprLTCG_Sheet1. The strAY parameter hides the module-level strAY inside
    ''' this Sub. The STCG and LTCG20 inputs are ByVal, so reducing them here only affects how much
    ''' basic limit is used up.
    ''' </summary>
    Public Sub CalculateLTCGTaxFromAY2025(ByVal strAY As String, ByVal strAssesseeResStatus As String, ByVal strAssesseeStatus As String, ByVal dblIncome As Double, ByVal dblLTCG10AftSetoff As Double, _
                    ByVal dblLTCG125AftSetoff As Double, ByVal dblLTCG20AftSetoff As Double, ByRef dblListedSecu10PerTax As Double, ByRef dblListedSecu125PerTax As Double, _
                    ByRef dblListedSecu20PerTax As Double, ByRef dblLTCGTax As Double, ByVal dblSTCG111AIncome As Double, ByVal dblSTCG111AIncome20 As Double, _
                    ByRef dblLTCG112A10AftSetoff As Double, ByRef dblLTCG112A125AftSetoff As Double, ByRef dblLTCGNormal10AftSetoff As Double, ByRef dblLTCGNormal125AftSetoff As Double, Optional ByVal blnAOPTaxedAtIndividaulRate As Boolean = False)
        On Error GoTo Err_Handler
        Dim dblExempt As Double, strsql As String, dblLimit As Long, dblRemaingLimit As Double = 0
        ' If no row matches the year, drTaxSlabAndRate(0) raises an error. The handler then exits
        ' the Sub before any ByRef output is assigned.
        Dim drTaxSlabAndRate As DataRow() = dtTaxSlabAndRate.Select("AY='" & strAY & "'")
        If drTaxSlabAndRate(0).ItemArray.Length > 0 Then
            ' VB gives And higher precedence than Or, so this reads as (AY at least "2024-25" And
            ' Individual) Or HUF Or AOP Or BOI Or (Artificial Juridical Person And DOB is a date).
            ' HUF, AOP and BOI reach GetIncTaxSlab whatever the year or DOB.
            If (strAY >= "2024-25") And strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person" And (IsDate(frmAssesseeIndex.txtDOB.Text)) Then
                dblLimit = GetIncTaxSlab()
            Else
                If strAssesseeStatus = "Individual" And (IsDate(frmAssesseeIndex.txtDOB.Text)) Then
                    dblLimit = GetIncTaxSlab()
                Else : dblLimit = drTaxSlabAndRate(0).Item("Slab1Income")
                End If
            End If
        End If
        Dim dblLTCGCurrYrIncome As Double = 0, dblLTCGExempt As Double = 0, blnSetOfReq As Boolean = True, blnMCGSetOfReq As Boolean = False
        Dim dblLTCGCurrMCGYrIncome As Double = 0, dblLTCGCurrSTCGYrIncome As Double = 0
        Dim dblBfLossMCG As Double = 0, dblBfLossSTCG As Double = 0
        Dim dblLTCG10PerOtherIncome As Double = 0, dblLTCG125PerOtherIncome As Double = 0
        dblLTCGCurrYrIncome = Val(frmTaxDetail.dblLTCG112AInc)
        ' CurrSetOff rows are read by position, so ordering by RowID fixes which row index means
        ' which head. Rows 7 and 13 supply the two current-year gain totals. A result with rows
        ' but fewer than 14 of them raises an error and exits through the handler.
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & MySqlHelper.EscapeString(strAY) & "'order By RowID"
        Dim dt As DataTable = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            dblLTCGCurrMCGYrIncome = Val(dt.Rows(7)("CurrYearIncome").ToString)
            dblLTCGCurrSTCGYrIncome = Val(dt.Rows(13)("CurrYearIncome").ToString)
        End If
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & MySqlHelper.EscapeString(strAY) & "'order By RowID"
        Dim dtBFLoss As New DataTable : dtBFLoss = Connect.GetTable(strsql)
        If dtBFLoss.Rows.Count > 0 Then
            ' Each brought-forward set-off is the sum of the loss, depreciation and allowance
            ' columns of fixed rows 6 and 12. Like CurrSetOff, this relies on the RowID order.
            dblBfLossMCG = Val(dtBFLoss.Rows(6)("BFLoss").ToString) + Val(dtBFLoss.Rows(6)("BFDepriciation").ToString) + Val(dtBFLoss.Rows(6)("BFAllowance").ToString)
            dblBfLossSTCG = Val(dtBFLoss.Rows(12)("BFLoss").ToString) + Val(dtBFLoss.Rows(12)("BFDepriciation").ToString) + Val(dtBFLoss.Rows(12)("BFAllowance").ToString)
        End If

        strsql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & MySqlHelper.EscapeString(strAY) & "'" & " order by InstallmentNo"
        Dim dtInstall As DataTable = Connect.GetTable(strsql)
        If dtInstall.Rows.Count > 0 Then
            ' Exactly five installment rows are summed. For each row, the Other column is
            ' subtracted from the total column for both the 10 and 125 heads. Fewer than five rows
            ' raises an error and the handler exits.
            For i As Integer = 0 To 4
                dblLTCG10PerOtherIncome = dblLTCG10PerOtherIncome + Val(dtInstall.Rows(i)("LTCG10").ToString) - Val(dtInstall.Rows(i)("LTCG10Other").ToString)
                dblLTCG125PerOtherIncome = dblLTCG125PerOtherIncome + Val(dtInstall.Rows(i)("LTCG125").ToString) - Val(dtInstall.Rows(i)("LTCG125Other").ToString)
            Next
        End If

        Dim strLTCGTax As String
        ' A missing LTCGTax option counts as "False". Only the exact text "True" enables the
        ' branch below.
        If dtOption.Select("KeyName ='LTCGTax'").Length > 0 Then
            strLTCGTax = dtOption.Select("KeyName ='LTCGTax'")(0)("KeyValue").ToString
        Else : strLTCGTax = "False"
        End If
        If strLTCGTax = "True" Then
            Dim dblLTCG125 As Double = 0, dblLTCG10 As Double = 0
            dblLTCG125 = dblLTCGCurrSTCGYrIncome - dblLTCG125PerOtherIncome
            ' dblLTCG10 is the part of the current-year gain not covered by the installment
            ' figures. When the installment sum is zero or negative it is capped at the
            ' current-year gain. Otherwise the installment sum itself is capped at that gain.
            dblLTCG10 = dblLTCGCurrMCGYrIncome - dblLTCG10PerOtherIncome
            If dblLTCG10 >= dblLTCGCurrMCGYrIncome Then
                dblLTCG10 = dblLTCGCurrMCGYrIncome
            Else
                If dblLTCG10PerOtherIncome >= dblLTCGCurrMCGYrIncome Then dblLTCG10PerOtherIncome = dblLTCGCurrMCGYrIncome
            End If
            If dblLTCG125 >= dblLTCGCurrSTCGYrIncome Then
                dblLTCG125 = dblLTCGCurrSTCGYrIncome
            Else
                If dblLTCG125PerOtherIncome >= dblLTCGCurrSTCGYrIncome Then dblLTCG125PerOtherIncome = dblLTCGCurrSTCGYrIncome
            End If
            ' With the option on, brought-forward loss is absorbed by the non-installment portion
            ' first. The Normal outputs set here are reassigned at the end of the set-off, so only
            ' the reduced dblBfLossMCG and dblBfLossSTCG carry forward. Example: gain 500000,
            ' installment sum 200000, loss 100000 gives 300000-100000 and no loss left for the
            ' installment portion.
            If dblLTCG10 >= dblBfLossMCG Then
                dblLTCGNormal10AftSetoff = dblLTCG10 - dblBfLossMCG
                dblBfLossMCG = 0
            Else
                dblBfLossMCG = dblBfLossMCG - dblLTCGNormal10AftSetoff
                dblLTCGNormal10AftSetoff = 0
            End If
            If dblLTCG125 >= dblBfLossSTCG Then
                dblLTCGNormal125AftSetoff = dblLTCG125 - dblBfLossSTCG
                dblBfLossSTCG = 0
            Else
                dblBfLossSTCG = dblBfLossSTCG - dblLTCGNormal125AftSetoff
                dblLTCGNormal125AftSetoff = 0
            End If
        Else
            ' With the option off, the installment sums are only capped at the current-year gains,
            ' and the whole brought-forward loss goes against them below.
            If dblLTCG10PerOtherIncome >= dblLTCGCurrMCGYrIncome Then dblLTCG10PerOtherIncome = dblLTCGCurrMCGYrIncome
            If dblLTCG125PerOtherIncome >= dblLTCGCurrSTCGYrIncome Then dblLTCG125PerOtherIncome = dblLTCGCurrSTCGYrIncome
        End If
        ' Any loss still left is set off against the installment-based portions. In the shortfall
        ' case the loss is reduced by the incoming ByRef value before that output is zeroed.
        If dblLTCG10PerOtherIncome >= dblBfLossMCG Then
            dblLTCG112A10AftSetoff = dblLTCG10PerOtherIncome - dblBfLossMCG
            dblBfLossMCG = 0
        Else
            dblBfLossMCG = dblBfLossMCG - dblLTCG112A10AftSetoff
            dblLTCG112A10AftSetoff = 0
        End If
        If dblLTCG125PerOtherIncome >= dblBfLossSTCG Then
            dblLTCG112A125AftSetoff = dblLTCG125PerOtherIncome - dblBfLossSTCG
            dblBfLossSTCG = 0
        Else
            dblBfLossSTCG = dblBfLossSTCG - dblLTCG112A125AftSetoff
            dblLTCG112A125AftSetoff = 0
        End If
        ' The remaining part of each caller-supplied total becomes the normal bucket, floored at 0
        ' on the next lines. Example: dblLTCG10AftSetoff 350000 minus an installment portion of
        ' 200000 leaves 150000.
        dblLTCGNormal10AftSetoff = dblLTCG10AftSetoff - dblLTCG112A10AftSetoff
        dblLTCGNormal125AftSetoff = dblLTCG125AftSetoff - dblLTCG112A125AftSetoff

        If dblLTCGNormal10AftSetoff < 0 Then dblLTCGNormal10AftSetoff = 0
        If dblLTCGNormal125AftSetoff < 0 Then dblLTCGNormal125AftSetoff = 0


        ' The 125000 exemption goes to the 12.5 percent installment bucket first, and any leftover
        ' goes to the 10 percent one. Example: 80000 drops to 0, leaving 45000 of exemption, so a
        ' 10 percent bucket of 200000 becomes 155000.
        Dim dbl112AExempt As Double = 125000
        If dblLTCG112A125AftSetoff >= dbl112AExempt Then
            dblLTCG112A125AftSetoff = dblLTCG112A125AftSetoff - dbl112AExempt
            dbl112AExempt = 0
        Else
            dbl112AExempt = dbl112AExempt - dblLTCG112A125AftSetoff
            dblLTCG112A125AftSetoff = 0
        End If
        If dbl112AExempt > 0 Then
            If dblLTCG112A10AftSetoff >= dbl112AExempt Then
                dblLTCG112A10AftSetoff = dblLTCG112A10AftSetoff - dbl112AExempt
                dbl112AExempt = 0
            Else
                dbl112AExempt = dbl112AExempt - dblLTCG112A10AftSetoff
                dblLTCG112A10AftSetoff = 0
            End If
        End If
        dblLTCGExempt = dblLTCG112A125AftSetoff + dblLTCG112A10AftSetoff

        ' AOP or BOI counts as taxed like an individual only when frmTaxDetail reports member
        ' shares as determined and member income as not exceeding.
        Dim blnMemberShare As Boolean = False
        If (strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI") Then
            If frmTaxDetail.blnMemSharesDetermined = True And frmTaxDetail.blnMemIncomeExceeds = False Then blnMemberShare = True
        End If
        If strAssesseeStatus = "" Or strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "Artificial Juridical Person" Or blnAOPTaxedAtIndividaulRate = True Or blnMemberShare = True Then
            ' Only Resident and R-NOR assessees may use the unused basic limit. It is the limit
            ' minus total income when income is below the limit, and 0 otherwise.
            If strAssesseeResStatus = "Resident" Or strAssesseeResStatus = "R-NOR" Then
                If dblIncome < dblLimit Then
                    dblRemaingLimit = dblLimit - dblIncome
                End If
                ' Of the statuses that can reach this point, Artificial Juridical Person, AOP, BOI
                ' and any caller passing blnAOPTaxedAtIndividaulRate lose the unused limit unless
                ' ChkBasicLimit is ticked. The two trust statuses get here only through one of the
                ' two flags.
                If strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Artificial Juridical Person" Or blnAOPTaxedAtIndividaulRate = True Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Then
                    If Not frmTaxDetail.ChkBasicLimit.Checked Then dblRemaingLimit = 0
                End If
                ' The unused limit is used up in a fixed order: 20 percent gains, then STCG at 20,
                ' then STCG, 112A at 12.5, normal at 12.5, 112A at 10, and normal at 10. Example:
                ' remaining 100000 against 60000 and 30000 leaves 10000 for the 112A 12.5 percent
                ' bucket.
                If dblRemaingLimit > 0 Then
                    If dblLTCG20AftSetoff > 0 Then
                        If dblLTCG20AftSetoff >= dblRemaingLimit Then
                            dblLTCG20AftSetoff = dblLTCG20AftSetoff - dblRemaingLimit
                            dblRemaingLimit = 0
                        Else
                            dblRemaingLimit = dblRemaingLimit - dblLTCG20AftSetoff
                            dblLTCG20AftSetoff = 0
                        End If
                    End If
                    If dblRemaingLimit > 0 And dblSTCG111AIncome20 > 0 Then
                        If dblSTCG111AIncome20 >= dblRemaingLimit Then
                            dblSTCG111AIncome20 = dblSTCG111AIncome20 - dblRemaingLimit
                            dblRemaingLimit = 0
                        Else
                            dblRemaingLimit = dblRemaingLimit - dblSTCG111AIncome20
                            dblSTCG111AIncome20 = 0
                        End If
                    End If
                    If dblRemaingLimit > 0 And dblSTCG111AIncome > 0 Then
                        If dblSTCG111AIncome >= dblRemaingLimit Then
                            dblSTCG111AIncome = dblSTCG111AIncome - dblRemaingLimit
                            dblRemaingLimit = 0
                        Else
                            dblRemaingLimit = dblRemaingLimit - dblSTCG111AIncome
                            dblSTCG111AIncome = 0
                        End If
                    End If
                    ' No guard on the remaining limit is needed here: once it reaches 0, the
                    ' bucket is reduced by 0 and stays as it was.
                    If dblLTCG112A125AftSetoff > 0 Then
                        If dblLTCG112A125AftSetoff >= dblRemaingLimit Then
                            dblLTCG112A125AftSetoff = dblLTCG112A125AftSetoff - dblRemaingLimit
                            dblRemaingLimit = 0
                        Else
                            dblRemaingLimit = dblRemaingLimit - dblLTCG112A125AftSetoff
                            dblLTCG112A125AftSetoff = 0
                        End If
                    End If
                    If dblLTCGNormal125AftSetoff > 0 Then
                        If dblLTCGNormal125AftSetoff >= dblRemaingLimit Then
                            dblLTCGNormal125AftSetoff = dblLTCGNormal125AftSetoff - dblRemaingLimit
                            dblRemaingLimit = 0
                        Else
                            dblRemaingLimit = dblRemaingLimit - dblLTCGNormal125AftSetoff
                            dblLTCGNormal125AftSetoff = 0
                        End If
                    End If
                    If dblLTCG112A10AftSetoff > 0 Then
                        If dblLTCG112A10AftSetoff >= dblRemaingLimit Then
                            dblLTCG112A10AftSetoff = dblLTCG112A10AftSetoff - dblRemaingLimit
                            dblRemaingLimit = 0
                        Else
                            dblRemaingLimit = dblRemaingLimit - dblLTCG112A10AftSetoff
                            dblLTCG112A10AftSetoff = 0
                        End If
                    End If
                    If dblLTCGNormal10AftSetoff > 0 Then
                        If dblLTCGNormal10AftSetoff >= dblRemaingLimit Then
                            dblLTCGNormal10AftSetoff = dblLTCGNormal10AftSetoff - dblRemaingLimit
                            dblRemaingLimit = 0
                        Else
                            dblRemaingLimit = dblRemaingLimit - dblLTCGNormal10AftSetoff
                            dblLTCGNormal10AftSetoff = 0
                        End If
                    End If
                End If
            End If
        End If
        ' Cells in rows 0, 1, 2, 4 and 5 of column 1 are cleared and then refilled. Row 3 is left
        ' as it was.
        frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = 0
        frmTaxDetail.sprLTCG_Sheet1.Cells(1, 1).Text = 0
        frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = 0
        frmTaxDetail.sprLTCG_Sheet1.Cells(4, 1).Text = 0
        frmTaxDetail.sprLTCG_Sheet1.Cells(5, 1).Text = 0
        frmTaxDetail.sprLTCG_Sheet1.Cells(0, 1).Text = dblLTCGNormal10AftSetoff
        frmTaxDetail.sprLTCG_Sheet1.Cells(1, 1).Text = dblLTCG20AftSetoff
        frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Text = dblLTCG112A10AftSetoff
        frmTaxDetail.sprLTCG_Sheet1.Cells(4, 1).Text = dblLTCG112A125AftSetoff
        ' Rounding halves to even means a bucket of 100 shows 12, not 13.
        frmTaxDetail.sprLTCG_Sheet1.Cells(4, 2).Text = Math.Round(dblLTCG112A125AftSetoff * 0.125)

        frmTaxDetail.sprLTCG_Sheet1.Cells(5, 1).Text = dblLTCGNormal125AftSetoff
        frmTaxDetail.sprLTCG_Sheet1.Cells(5, 2).Text = Math.Round(dblLTCGNormal125AftSetoff * 0.125)

        ' The summed LTCGApplicable amount for this assessee and year is deducted only from the
        ' normal 12.5 percent tax cell, floored at 0. The total 12.5 percent tax is then read back
        ' from the two rounded grid cells. Example: 25000 - 5000 + 5000 = 25000.
        strsql = "Select Sum(LTCGApplicable) As ExcessTax from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & MySqlHelper.EscapeString(strAY) & "'"
        Dim dblExcessTax As Double = Val(Connect.GetSqlvalue(strsql, Nothing))
        If dblExcessTax > 0 Then
            frmTaxDetail.sprLTCG_Sheet1.Cells(5, 2).Text = Val(frmTaxDetail.sprLTCG_Sheet1.Cells(5, 2).Text) - dblExcessTax
            If Val(frmTaxDetail.sprLTCG_Sheet1.Cells(5, 2).Text) < 0 Then
                frmTaxDetail.sprLTCG_Sheet1.Cells(5, 2).Text = 0
            End If
            dblListedSecu125PerTax = Val(frmTaxDetail.sprLTCG_Sheet1.Cells(4, 2).Text) + Val(frmTaxDetail.sprLTCG_Sheet1.Cells(5, 2).Text)
            If Val(dblListedSecu125PerTax) < 0 Then dblListedSecu125PerTax = 0
        Else
            ' With nothing to deduct, the 12.5 percent tax is rounded once on the combined buckets
            ' instead of per cell, so it can differ by 1 from the sum of the two displayed cells.
            dblListedSecu125PerTax = Math.Round((dblLTCG112A125AftSetoff + dblLTCGNormal125AftSetoff) * 0.125)
        End If
        dblListedSecu10PerTax = Math.Round((dblLTCGNormal10AftSetoff + dblLTCG112A10AftSetoff) * 0.1)

        dblListedSecu20PerTax = Math.Round((dblLTCG20AftSetoff) * 0.2)

        ' The three rounded per-rate amounts are added into dblLTCGTax, which is floored at 0.
        ' Buckets left negative can make the per-rate outputs negative even when this total is
        ' clamped.
        dblLTCGTax = dblListedSecu20PerTax + dblListedSecu125PerTax + dblListedSecu10PerTax
        If dblLTCGTax < 0 Then dblLTCGTax = 0
Exit_Sub:
        Exit Sub
' Any error, such as a short table or a missing year row, jumps here. ByRef outputs assigned
' before the failure keep their values, and the rest keep what the caller passed in.
Err_Handler:
        Resume Exit_Sub
    End Sub

End Module
