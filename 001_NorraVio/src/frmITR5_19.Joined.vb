Imports Word = Microsoft.Office.Interop.Word
Imports System.Math
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic, System.Collections
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System
Imports System.IO.Directory
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win
Imports System.Drawing.Color
Imports System.Security
Imports System.Runtime.CompilerServices
Imports SelriLia.TPITRMod1
Imports System.ComponentModel
Imports System.IO
Imports MySql.Data.MySqlClient
Imports NorraVio.clsProcessData
Imports NorraVio.clsitr1
Imports NorraVio.ClsXML
Imports NorraVio.Connect
Imports NorraVio.GalreRen19
Imports System.Data.SqlClient
Imports System.Environment
Imports System.Text
Imports System.Xml.Serialization
Imports Microsoft.Win32
Imports System.Data.Odbc
Imports SelriLia.ITRModule
Imports FarPoint.Win.Spread.CellType
Imports System.Security.AccessControl
Imports System.Type
Imports System.Xml.XPath
Imports System.Runtime.InteropServices.Runtime
Imports ElvaTec
Imports System.Runtime.InteropServices
Imports System.Linq
Imports System.Xml
Imports ReportWritingWrapper
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.Rendering
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Support
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Interactions
Imports Microsoft
Imports SelriLia.CrystalPreview
Imports SelriLia.Common
Imports SelriLia.BCRYP2
Imports SelriLia.GitaMethods
Imports SelriLia.BLEDIT
Imports SelriLia.StaticValues
Imports SelriLia.GenerateITR
Imports System.Data.Sql
Imports System.Drawing.Printing
Imports DITWebLib
Imports System.Security.Cryptography
Imports System.Web
Imports Syncfusion
Imports NorraVio.DITWebServiceCall
Imports System.Security.Cryptography.X509Certificates
' Members this form calls or its events need but holds nowhere, taken from the form of the same return in another
' year or part (the source is named above each one).
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ' Taken from 001_NorraVio/src/frmITR3_19.15.vb: this form calls it and has no copy of its own.
    Private Sub Cal_DEP_DCG()
        sprDEP_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(15, 1).Value)
        sprDEP_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(15, 2).Value)
        sprDEP_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(15, 3).Value)
        sprDEP_Sheet1.Cells(6, 2).Value = Val(sprDOA_Sheet1.Cells(11, 2).Value)
        sprDEP_Sheet1.Cells(7, 2).Value = Val(sprDOA_Sheet1.Cells(11, 3).Value)
        sprDEP_Sheet1.Cells(8, 2).Value = Val(sprDOA_Sheet1.Cells(11, 4).Value)
        sprDEP_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(11, 5).Value)
        sprDEP_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(11, 6).Value)
        sprDEP_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(11, 7).Value)

        sprDCG_Sheet1.Cells(1, 2).Value = Val(sprDPM_Sheet1.Cells(18, 1).Value)
        sprDCG_Sheet1.Cells(2, 2).Value = Val(sprDPM_Sheet1.Cells(18, 2).Value)
        sprDCG_Sheet1.Cells(3, 2).Value = Val(sprDPM_Sheet1.Cells(18, 3).Value)
        sprDCG_Sheet1.Cells(6, 2).Value = Val(sprDOA_Sheet1.Cells(14, 2).Value)
        sprDCG_Sheet1.Cells(7, 2).Value = Val(sprDOA_Sheet1.Cells(14, 3).Value)
        sprDCG_Sheet1.Cells(8, 2).Value = Val(sprDOA_Sheet1.Cells(14, 4).Value)
        sprDCG_Sheet1.Cells(10, 2).Value = Val(sprDOA_Sheet1.Cells(14, 5).Value)
        sprDCG_Sheet1.Cells(11, 2).Value = Val(sprDOA_Sheet1.Cells(14, 6).Value)
        sprDCG_Sheet1.Cells(12, 2).Value = Val(sprDOA_Sheet1.Cells(14, 7).Value)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub CalculateTotalCG()
        '*********CALCULATING TOTAL CAPITAL GAIN BROUGHT FORWARD STARTS HERE'********
        Dim TotLTGainCurYr, TotLTLossCurYr, TotSTGainCurYr, TotSTLossCurYr As Double

        TotLTGainCurYr = 0
        TotLTLossCurYr = 0
        TotSTGainCurYr = 0
        TotSTLossCurYr = 0
        '******STCG*****
        txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(58, 4).Value)


        '15 PERCENT
        TotSTGainCurYr = Val(sprSTCG_Sheet1.Cells(24, 4).Value) + Val(sprSTCG_Sheet1.Cells(29, 4).Value)
        '30 PERCENT
        TotLTGainCurYr = Val(sprSTCG_Sheet1.Cells(40, 4).Value)
        TotSTLossCurYr = Val(sprSTCG_Sheet1.Cells(12, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(30, 4).Value) + Val(sprSTCG_Sheet1.Cells(52, 4).Value) + Val(sprSTCG_Sheet1.Cells(56, 4).Value) + Val(sprSTCG_Sheet1.Cells(57, 4).Value)

        ' A negative total goes into row 0 as a positive loss, and a non-negative one goes into
        ' column 2 of its own row. The other cell is always cleared so an earlier figure cannot
        ' linger there. For example, -5000 puts 5000 in (0,3) and blanks (1,2).
        If TotSTGainCurYr < 0 Then

            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -TotSTGainCurYr
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""
        Else

            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = TotSTGainCurYr
        End If

        If TotLTGainCurYr < 0 Then

            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -TotLTGainCurYr
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else

            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = TotLTGainCurYr
        End If

        If TotSTLossCurYr < 0 Then

            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -TotSTLossCurYr
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else

            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = TotSTLossCurYr
        End If

        '*****LTCG*****
        txtTotalLTCG.Text = Val(sprLTCG_Sheet1.Cells(70, 4).Value)

        ' Row 38 of the LTCG sheet goes into the same variable used for the STCG loss above. Row 4
        ' of the set-off sheet therefore reflects only this LTCG value.
        TotLTLossCurYr = Val(Val(sprLTCG_Sheet1.Cells(12, 4).Value) + Val(sprLTCG_Sheet1.Cells(18, 4).Value) + Val(sprLTCG_Sheet1.Cells(28, 4).Value) + Val(sprLTCG_Sheet1.Cells(64, 4).Value) + Val(sprLTCG_Sheet1.Cells(68, 4).Value) + Val(sprLTCG_Sheet1.Cells(69, 4).Value))
        TotSTLossCurYr = Val(sprLTCG_Sheet1.Cells(38, 4).Value)

        If TotSTLossCurYr < 0 Then

            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = -TotSTLossCurYr
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ""
        Else

            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = TotSTLossCurYr
        End If

        If TotLTLossCurYr < 0 Then

            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -TotLTLossCurYr
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else

            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = TotLTLossCurYr
        End If

        ' Runs only after all six gain and loss cells above have been written.
        Call CGSetOff()

        '*********END OF CALCULATING TOTAL CAPITAL GAIN BROUGHT FORWARD STARTS HERE'********

    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub spr80GA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext Then
            spr80GA_Sheet1.RowCount += 1

        End If
    End Sub

    ' Taken from 001_NorraVio/src/frmITR1_19.14.vb: this form calls it and has no copy of its own.
    Private Sub spr80GA_Change(sender As Object, e As ChangeEventArgs) Handles spr80GA.Change
        txtAmtDonationA.Text = 0
        txtELgAmtDonationA.Text = 0
        txtCashDonationA.Text = 0
        txtOthDonationA.Text = 0
        Dim rowCnt As Int16
        For rowCnt = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtCashDonationA.Text = Val(txtCashDonationA.Text) + spr80GA_Sheet1.Cells(rowCnt, 6).Value
            txtOthDonationA.Text = Val(txtOthDonationA.Text) + spr80GA_Sheet1.Cells(rowCnt, 7).Value
            txtAmtDonationA.Text = Val(txtAmtDonationA.Text) + spr80GA_Sheet1.Cells(rowCnt, 8).Value
            txtELgAmtDonationA.Text = Val(txtELgAmtDonationA.Text) + spr80GA_Sheet1.Cells(rowCnt, 9).Value
        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR1_19.14.vb: this form calls it and has no copy of its own.
    Private Sub spr80GA_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GA.EditChange
        ' Keeps column 8 equal to cash plus other while the user types, so 1000 cash and 500
        ' other gives 1500.
        spr80GA_Sheet1.Cells(e.Row, 8).Value = Val(spr80GA_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GA_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub spr80GA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub spr80GB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GB.Advance

        ' A row is added only when moving forward past the last cell. Moving backward adds none.
        If e.AdvanceNext Then
            spr80GB_Sheet1.RowCount += 1
        End If


    End Sub

    ' Taken from 001_NorraVio/src/frmITR6_19.48.vb: this form calls it and has no copy of its own.
    Private Sub spr80GB_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GB.Change
        Dim row As Integer
        ' The four subtotals are rebuilt from scratch on every change. Without this reset, each
        ' edit would add the whole sheet again on top of the old totals.
        txtAmtDonationB.Text = 0
        txtELgAmtDonationB.Text = 0
        txtCashDonationB.Text = 0
        txtOthDonationB.Text = 0


        ' An empty sheet skips the loop and leaves every subtotal at 0. Each Text write inside the
        ' loop raises the matching *_TextChanged handler, so the grand totals follow row by row.
        For row = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            ' Columns 6 to 9 hold cash, other, amount and eligible amount, in that order. The same
            ' layout is assumed for the 80GC and 80GD sheets. Val turns empty or non-numeric text
            ' into 0 and stops at the first character that is not numeric.
            txtCashDonationB.Text = Val(txtCashDonationB.Text) + spr80GB_Sheet1.Cells(row, 6).Value
            txtOthDonationB.Text = Val(txtOthDonationB.Text) + spr80GB_Sheet1.Cells(row, 7).Value
            txtAmtDonationB.Text = Val(txtAmtDonationB.Text) + spr80GB_Sheet1.Cells(row, 8).Value
            txtELgAmtDonationB.Text = Val(txtELgAmtDonationB.Text) + spr80GB_Sheet1.Cells(row, 9).Value

        Next row
    End Sub

    ' Taken from 001_NorraVio/src/frmITR1_19.14.vb: this form calls it and has no copy of its own.
    Private Sub spr80GB_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GB.EditChange
        spr80GB_Sheet1.Cells(e.Row, 8).Value = Val(spr80GB_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GB_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub spr80GB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub spr80GC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GC.Advance

        If e.AdvanceNext Then
            spr80GC_Sheet1.RowCount += 1
        End If

    End Sub

    ' Taken from 001_NorraVio/src/frmITR6_19.48.vb: this form calls it and has no copy of its own.
    Private Sub spr80GC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GC.Change
        Dim row As Integer
        txtAmtDonationC.Text = 0
        txtELgAmtDonationC.Text = 0
        txtCashDonationC.Text = 0
        txtOthDonationC.Text = 0


        For row = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtCashDonationC.Text = Val(txtCashDonationC.Text) + spr80GC_Sheet1.Cells(row, 6).Value
            txtOthDonationC.Text = Val(txtOthDonationC.Text) + spr80GC_Sheet1.Cells(row, 7).Value
            txtAmtDonationC.Text = Val(txtAmtDonationC.Text) + spr80GC_Sheet1.Cells(row, 8).Value
            txtELgAmtDonationC.Text = Val(txtELgAmtDonationC.Text) + spr80GC_Sheet1.Cells(row, 9).Value

        Next row
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.49.vb: this form calls it and has no copy of its own.
    Private Sub spr80GC_EditChange(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GC.EditChange
        ' The row total in column 8 follows cash (column 6) plus other modes (column 7) while
        ' typing. Column 9, the eligible amount, is summed as entered.
        spr80GC_Sheet1.Cells(e.Row, 8).Value = Val(spr80GC_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GC_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub spr80GC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub spr80GD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GD.Advance

        If e.AdvanceNext Then
            spr80GD_Sheet1.RowCount += 1
        End If

    End Sub

    ' Taken from 001_NorraVio/src/frmITR6_19.48.vb: this form calls it and has no copy of its own.
    Private Sub spr80GD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change
        Dim row As Integer
        txtAmtDonationD.Text = 0
        txtELgAmtDonationD.Text = 0
        txtCashDonationd.Text = 0
        txtOthDonationD.Text = 0


        For row = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtCashDonationd.Text = Val(txtCashDonationd.Text) + spr80GD_Sheet1.Cells(row, 6).Value
            txtOthDonationD.Text = Val(txtOthDonationD.Text) + spr80GD_Sheet1.Cells(row, 7).Value
            txtAmtDonationD.Text = Val(txtAmtDonationD.Text) + spr80GD_Sheet1.Cells(row, 8).Value
            txtELgAmtDonationD.Text = Val(txtELgAmtDonationD.Text) + spr80GD_Sheet1.Cells(row, 9).Value

        Next row
    End Sub

    ' Taken from 001_NorraVio/src/frmITR2_19.49.vb: this form calls it and has no copy of its own.
    Private Sub spr80GD_EditChange(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GD.EditChange
        spr80GD_Sheet1.Cells(e.Row, 8).Value = Val(spr80GD_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GD_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub spr80GD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD

    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub sprAdvanceTax_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext Then
            sprAdvanceTax_Sheet1.RowCount += 1
        End If
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprAdvanceTax_Change(sender As Object, e As ChangeEventArgs) Handles sprAdvanceTax.Change
        '''''''''Code to calculate total of the amount column
        txtTotalAdvanceTax.Text = "" 'set advance tax textbox to blank     
        ' NonEmptyRowCount runs up to the last filled row, so blank rows in between are included.
        ' Val of a blank or non-numeric cell is 0, so those rows add nothing.
        For i As Integer = 0 To (sprAdvanceTax_Sheet1.NonEmptyRowCount - 1) ' loop through the filled rows         
            ' The total starts blank, not 0, so with no filled rows it stays blank. Val("") is 0,
            ' so the first row still adds correctly.
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value) 'add the row amount to the total
        Next
        '''''''''''''''''''Assign Total to Advance Tax Total and Tax Paid Textbox 
        If blnAutoCalculate Then
            ' Both paid figures reset to 0 before summing, so with no filled rows they show 0
            ' while the total shows blank.
            txtAdvTaxPaid.Text = 0 'set textbox to zero  
            txtSATaxPaid.Text = 0 'set textbox to zero  
            For i As Integer = 0 To (sprAdvanceTax_Sheet1.NonEmptyRowCount - 1)
                ' Only an exact "Advance Tax" description counts as advance tax. Every other row,
                ' including one with a blank description, is added to self-assessment tax paid.
                If sprAdvanceTax_Sheet1.Cells(i, 0).Text = "Advance Tax" Then 'check values tax description is advacne tax or self advance tax.
                    txtAdvTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value) ' add the row amount to advance tax paid
                Else
                    txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value) ' add the row amount to self assessment tax paid
                End If
            Next
        End If
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprAdvanceTax_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub sprBfCfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change
        txtLossesOfCrYear.Text = 0
        ' Only row 10 counts, from column 2 up to the last non-empty column. Cells holding Nothing
        ' are skipped.
        For iCol = 2 To sprBfCfLosses_Sheet1.NonEmptyColumnCount - 1
            If sprBfCfLosses_Sheet1.Cells(10, iCol).Value <> Nothing Then
                txtLossesOfCrYear.Text = Val(txtLossesOfCrYear.Text) + Val(sprBfCfLosses_Sheet1.Cells(10, iCol).Value)

            End If
        Next

    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub sprCGSetOffLOsses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        ' Column 8, rows 1 to 5, feeds both the five rate text boxes and rows 4 to 8 of the
        ' current-year set-off sheet.
        txtSTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        txtSTCG30Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        txtSTGCAppRate.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        txtLTCG15Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        txtLTCG20Per.Text = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)

        sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)

    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub sprCurrYearSetoff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change
        ' Runs before the copy below, which reads the last column of each row.
        SchLossRemCYLA()

        For iRow As Integer = 0 To sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 1
            ' Copies row for row: the last column of current-year row N becomes column 1 of
            ' brought-forward row N.
            sprSetoffBfLosses_Sheet1.Cells(iRow, 1).Text = sprCurrYearSetoff_Sheet1.Cells(iRow, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next

        ' When the row 11 sum is zero or negative, txtLossesOfCurrentYear keeps whatever it held
        ' before.
        If Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 4).Value) > 0 Then
            txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(11, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 3).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(11, 4).Value)
        End If

    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub sprDeduction_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance

        If e.AdvanceNext Then
            sprDeduction_Sheet1.RowCount += 1
        End If

    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub sprDeduction_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
        Dim n As Integer
        Dim strDeduction As String

        txtTotalDeduction.Text = 0
        txtDeductVIAI.Text = 0
        txtDeductVIAII.Text = 0

        For n = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            strDeduction = sprDeduction_Sheet1.Cells(n, 0).Text.Trim
            Select Case strDeduction
                Case "80C", "80CCC", "80CCDEmployeeOrSE", "80CCDEmployer", "80CCG", "80D", "80DD", "80DDB", "80E", "80EE", "80G", "80GG", "80GGC", "80TTA", "80U"
                    txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(n, 2).Value)
                Case "80IA", "80IAB", "80IB", "80IC", "80IC/80IE", "80ID", "80JJA", "80LA", "80P"
                    txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(n, 2).Value)
            End Select
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(n, 1).Value)
        Next n

    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub sprDeduction_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduction.MouseDown
        activeSpread = sprDeduction
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprITR2SchdFSI_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchdFSI.Advance
        If e.AdvanceNext Then
            ' The new row goes in right after the last filled row, so blank rows below stay at the
            ' end. The other grids append at the very bottom.
            sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprITR2SchdFSI_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim strTemp As String = ""
        ' The dash check keeps the Split index 1 lookup from failing on a plain entry.
        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strTemp = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text
            ' Only the first two dash-separated parts are kept, so "A - B - C" gives "A" and "B",
            ' and "- C" is dropped. The Contains check above ensures index 1 exists.
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strTemp, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strTemp, "-")(1))
        End If
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprITR2SchdFSI_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        ' Splitting only happens while column 0 is active, so dashes typed in other columns stay
        ' as entered.
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim strTemp As String = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                strTemp = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strTemp, "-")(0))
                ' Split part 0 never holds a dash, so once the cell is split it no longer contains
                ' one. The later KeyUp, or the next key press, then leaves the row alone.
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strTemp, "-")(1))
            End If
        End If
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprITR2SchdFSI_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim strTemp As String = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                strTemp = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strTemp, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strTemp, "-")(1))
            End If
        End If
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprITR2SchdFSI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdFSI.MouseDown
        activeSpread = sprITR2SchdFSI
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub sprIncChargebleIT3_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIncChargebleIT3.Advance

        If e.AdvanceNext Then
            sprIncChargebleIT3_Sheet1.RowCount += 1
        End If

    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub sprIncChargebleIT3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncChargebleIT3.Change

        Dim n As Integer

        ' The totals start blank, not 0, and Val("") counts as 0. An empty grid therefore leaves
        ' them blank. Each partial sum raises TextChanged, so the linked summary fields are
        ' rewritten on every row.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""

        For n = 0 To (sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1)

            ' Column 1 holds the rate as a fraction, so income 200000 at 0.15 gives 30000 in
            ' column 3. Math.Round with no mode rounds halves to even, so 12.5 becomes 12 and 13.5
            ' becomes 14.
            sprIncChargebleIT3_Sheet1.Cells(n, 3).Value = Math.Round(sprIncChargebleIT3_Sheet1.Cells(n, 2).Value * sprIncChargebleIT3_Sheet1.Cells(n, 1).Value, 0)
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(n, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(n, 3).Text)


        Next n

    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub sprIncChargebleIT3_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp

        Dim strIndicator As String
        Dim intPercent As Integer

        ' Only a non-empty pick in column 0 sets the rate. Closing the list with nothing selected
        ' leaves the existing rate in column 1.
        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text <> "" Then
            If e.Column = 0 Then
                strIndicator = sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text
                Select Case strIndicator
                    Case "111A (STCG on shares where STT paid)"
                        intPercent = 15
                    Case "115AD (STCG for FIIs on securities where STT not paid)"
                        intPercent = 30
                    Case "112 proviso (LTCG on listed securities/ units without indexation)"
                        intPercent = 10
                    Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
                        intPercent = 10
                    Case "115AC (LTCG for non-resident on bonds/GDR)"
                        intPercent = 10
                    Case "115ACA (LTCG for an employee of specified company on GDR)"
                        intPercent = 10
                    Case "115AD (LTCG for FIIs on securities)"
                        intPercent = 10
                    Case "115E(b) - Income by way of long term capital gains"
                        intPercent = 10
                    Case "112 (LTCG on others)"
                        intPercent = 20
                    Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                        intPercent = 30
                    Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
                        intPercent = 10
                    Case Else

                End Select

                ' The rate is stored as a fraction: 15 becomes 0.15. Any indicator not listed
                ' leaves intPercent at its default of 0, so the row is taxed at 0 until a listed
                ' indicator is picked.
                sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = intPercent / 100
            End If
        End If
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub sprIncChargebleIT3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
        activeSpread = sprIncChargebleIT3
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.9.vb: this form calls it and has no copy of its own.
    Private Sub sprLTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        CalculateTotalCG()
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub sprSCHAMT_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSCHAMT.Change
        If (Val(sprSCHAMT_Sheet1.Cells(5, 3).Value) > 0) Then
            ' Deemed income is 18.5% of row 6 and is filled only when row 5 is positive. For
            ' example, 1000000 gives 185000. Otherwise it is forced to 0.
            sprSCHAMT_Sheet1.Cells(7, 3).Value = Math.Round(Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) * 0.185)
        Else
            sprSCHAMT_Sheet1.Cells(7, 3).Value = 0
        End If
        ' Negatives are shown as 0 in the summary fields, but the grid cell keeps its own value.
        txtdeemedIncome.Text = IIf(Val(sprSCHAMT_Sheet1.Cells(7, 3).Value) < 0, 0, Val(sprSCHAMT_Sheet1.Cells(7, 3).Value))
        txtDeemedTot115JC.Text = IIf(Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) < 0, 0, Val(sprSCHAMT_Sheet1.Cells(6, 3).Value))
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub sprSTCG4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG4.MouseDown
        activeSpread = sprSTCG4
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.9.vb: this form calls it and has no copy of its own.
    Private Sub sprSTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        CalculateTotalCG()
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub sprSch10AA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10AA.Advance
        If e.AdvanceNext Then
            sprSch10AA_Sheet1.RowCount += 1
        End If
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub sprSch10AA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10AA.Change
        txtTotal10AA.Text = 0
        For iRow = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            txtTotal10AA.Text = Val(txtTotal10AA.Text) + Val(sprSch10AA_Sheet1.Cells(iRow, 1).Value)
        Next
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub sprSch10AA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSch10AA.MouseDown
        activeSpread = sprSch10AA
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub sprSchAMTC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchAMTC.Change

        ' Tax paid is read from the fixed cell at row 13, column 5, so that cell must stay at that
        ' position in the grid layout.
        txtTaxPaid115JD.Text = Val(sprSchAMTC_Sheet1.Cells(13, 5).Value)

    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub sprSchUD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchUD.Advance
        If e.AdvanceNext Then
            sprSchUD_Sheet1.RowCount += 1

        End If
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub sprSchUD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchUD.Change
        Dim iRow As Integer

        txtUD1.Text = ""
        txtUD2.Text = ""
        txtUD3.Text = ""
        txtUD4.Text = ""
        txtUD5.Text = ""
        txtUD6.Text = ""
        For iRow = 0 To sprSchUD_Sheet1.NonEmptyRowCount - 1
            ' Columns 1 to 6 of every row are summed into txtUD1 to txtUD6 in the same order.
            txtUD1.Text = Val(txtUD1.Text) + Val(sprSchUD_Sheet1.Cells(iRow, 1).Text)
            txtUD2.Text = Val(txtUD2.Text) + Val(sprSchUD_Sheet1.Cells(iRow, 2).Text)
            txtUD3.Text = Val(txtUD3.Text) + Val(sprSchUD_Sheet1.Cells(iRow, 3).Text)
            txtUD4.Text = Val(txtUD4.Text) + Val(sprSchUD_Sheet1.Cells(iRow, 4).Text)
            txtUD5.Text = Val(txtUD5.Text) + Val(sprSchUD_Sheet1.Cells(iRow, 5).Text)
            txtUD6.Text = Val(txtUD6.Text) + Val(sprSchUD_Sheet1.Cells(iRow, 6).Text)
        Next
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub sprSchUD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchUD.MouseDown
        activeSpread = sprSchUD
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub sprSetoffBfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        ' Only row 11, columns 2 to 4, make up the brought-forward set-off total.
        txtBfLossesSetOff.Text = Val(Val(sprSetoffBfLosses_Sheet1.Cells(11, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 4).Value))
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprTCS_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTCS.Advance
        '''''''''''''''Code to increase row count
        If e.AdvanceNext Then
            sprTCS_Sheet1.RowCount += 1
        End If
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprTCS_Change(sender As Object, e As ChangeEventArgs) Handles sprTCS.Change
        ' This starts blank like the advance tax total, while the TDS totals start at 0.
        txtTotalTCS.Text = "" 'set textbox to be blank
        For i As Integer = 0 To (sprTCS_Sheet1.NonEmptyRowCount - 1) ' loop through the filled rows.
            ' The TCS amount is read from column 5, not column 6 as in the TDS grids.
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(i, 5).Value) 'add the row amount to the total
        Next
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprTCS_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTCS.MouseDown
        activeSpread = sprTCS
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS16A_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTDS16A.Advance
        '''''''''''''''Code to increase row count
        If e.AdvanceNext Then
            ' Only a forward advance past the last cell adds a row. Moving back past the first
            ' cell adds none.
            sprTDS16A_Sheet1.RowCount += 1
        End If
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS16A_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16A.Change
        ' The total starts at 0, so an empty grid shows 0 and TDS paid stays numeric.
        txtTotalTDS2.Text = 0 'set textbox to zero
        For i As Integer = 0 To (sprTDS16A_Sheet1.NonEmptyRowCount - 1) ' loop through the filled rows.
            ' The amount is read from column 6. Non-numeric text adds 0 through Val.
            txtTotalTDS2.Text = Val(txtTotalTDS2.Text) + Val(sprTDS16A_Sheet1.Cells(i, 6).Value) 'add the row amount to the total
        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR3_19.69.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS16A_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS16A.EditChange

        If sprTDS16A_Sheet1.Cells(e.Row, 0).Text = "O - Other PAN" Then
            sprTDS16A_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS16A_Sheet1.Cells(e.Row, 7).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 8).Value)
        Else
            sprTDS16A_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS16A_Sheet1.Cells(e.Row, 4).Value) + Val(sprTDS16A_Sheet1.Cells(e.Row, 5).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 8).Value)
        End If


    End Sub

    ' Taken from 001_NorraVio/src/frmITR3_19.69.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS16A_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTDS16A.Enter
        MaximiseSpread(sprTDS16A)
    End Sub

    ' Taken from 001_NorraVio/src/frmITR3_19.69.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS16A_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTDS16A.Leave
        MinimisedSprad(sprTDS16A)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS16A_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS26QB_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTDS26QB.Advance
        '''''''''''''''Code to increase row count
        If e.AdvanceNext Then
            sprTDS26QB_Sheet1.RowCount += 1
        End If
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS26QB_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS26QB.Change
        ' The total starts at 0, so an empty grid shows 0 and TDS paid stays numeric.
        txtTotalTDS3.Text = 0 'set textbox to zero
        For i As Integer = 0 To (sprTDS26QB_Sheet1.NonEmptyRowCount - 1) ' loop through the filled rows.
            txtTotalTDS3.Text = Val(txtTotalTDS3.Text) + Val(sprTDS26QB_Sheet1.Cells(i, 6).Value) 'add the row amount to the total
        Next
    End Sub

    ' Taken from 001_NorraVio/src/frmITR3_19.69.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS26QB_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS26QB.EditChange

        If sprTDS26QB_Sheet1.Cells(e.Row, 0).Text = "O - Other PAN" Then
            sprTDS26QB_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS26QB_Sheet1.Cells(e.Row, 7).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 8).Value)
        Else
            sprTDS26QB_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS26QB_Sheet1.Cells(e.Row, 4).Value) + Val(sprTDS26QB_Sheet1.Cells(e.Row, 5).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 8).Value)
        End If

    End Sub

    ' Taken from 001_NorraVio/src/frmITR3_19.69.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS26QB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTDS26QB.Enter
        MaximiseSpread(sprTDS26QB)
    End Sub

    ' Taken from 001_NorraVio/src/frmITR3_19.69.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS26QB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprTDS26QB.Leave
        MinimisedSprad(sprTDS26QB)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub sprTDS26QB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS26QB.MouseDown
        activeSpread = sprTDS26QB
    End Sub

    ' Taken from 011_SelriLia/src/frmITR6.35.vb: this form calls it and has no copy of its own.
	Private Sub txtDeductionSec57RaceHorse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeductionSec57RaceHorse.TextChanged
		txtBalanceRaceHorseIncome.Text = CStr(Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text))
	End Sub

    ' Taken from 001_NorraVio/src/frmITR6.43.vb: this form calls it and has no copy of its own.
    Private Sub txtDepreciationSec57_TextChanged(sender As Object, e As EventArgs) Handles txtDepreciationSec57.TextChanged
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR2.34.vb: this form calls it and has no copy of its own.
    Private Sub txtExpenditureIncome_TextChanged(sender As Object, e As EventArgs) Handles txtExpenditureIncome.TextChanged, txtNetAgriIncome.TextChanged, txtUnabsorbedAgriIncome.TextChanged
        ' Gross = net - expenditure - unabsorbed, floored at zero. For example, 50000 - 20000 -
        ' 40000 = -10000, which becomes 0. Val reads non-numeric text as 0. Writing txtGrossAgri
        ' does not re-enter this handler because it is not in the Handles list.
        txtGrossAgri.Text = Val(txtNetAgriIncome.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
        If Val(txtGrossAgri.Text) < 0 Then
            txtGrossAgri.Text = 0
        End If
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub txtExpensesSec57_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExpensesSec57.TextChanged, txtDepreciationSec57.TextChanged
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub txtGrossAgri_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrossAgri.TextChanged, txtUnabsorbedAgriIncome.TextChanged, txtExpenditureIncome.TextChanged
        ' Setting net income fires the exempt-income handler, which clamps it. For example, 100000
        ' - 30000 - 80000 = -10000, which is then shown as 0.
        txtNetAgriIncome.Text = Val(txtGrossAgri.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
    End Sub

    ' Taken from 001_NorraVio/src/frmITR3_19.21.vb: this form calls it and has no copy of its own.
Private Sub txtNetAgriIncome_TextChanged(sender As Object, e As EventArgs) Handles txtNetAgriIncome.TextChanged, txtUnabsorbedAgriIncome.TextChanged, txtExpenditureIncome.TextChanged
    txtGrossAgri.Text = Val(txtNetAgriIncome.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
    ' A negative result writes txtGrossAgri twice, so the chain through txtGrossAgri_TextChanged
    ' runs once for the negative value and again for 0.
    If Val(txtGrossAgri.Text) < 0 Then
        txtGrossAgri.Text = 0
    End If
End Sub

    ' Taken from 001_NorraVio/src/frmITR3_19.13.vb: this form calls it and has no copy of its own.
    Private Sub txtOtherExemptIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherExemptIncome.TextChanged, txtDividendExmptIncome.TextChanged, txtInterestExmptIncome.TextChanged, txtGrossAgri.TextChanged, txtExemptPass.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text) + Val(txtExemptPass.Text)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.10.vb: this form calls it and has no copy of its own.
    Private Sub txtReceiptRaceHorse_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReceiptRaceHorse.TextChanged, txtDeductionSec57RaceHorse.TextChanged
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub txtSITAXTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSITAXTotal.TextChanged
        txtSplRateTax.Text = txtSITAXTotal.Text
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub txtSchdSITotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchdSITotal.TextChanged
        ' The same total feeds both summary fields, and a blank total leaves both blank.
        txtSplIncome.Text = txtSchdSITotal.Text
        txtSchSITotalIncome.Text = txtSchdSITotal.Text
    End Sub

    ' Taken from 001_NorraVio/src/frmITR6_19.45.vb: this form calls it and has no copy of its own.
    Private Sub txtTotalCGSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalCGSTCG.TextChanged
        ' A negative short-term total is left out here, while the long-term total is added as it
        ' stands.
        txtTotalCG.Text = Val(txtTotalLTCG.Text) + IIf(Val(txtTotalCGSTCG.Text) > 0, Val(txtTotalCGSTCG.Text), 0)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.11.vb: this form calls it and has no copy of its own.
    Private Sub txtTotalDeduction_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalDeduction.TextChanged
        ' Val turns a blank total into 0, so the chapter VI-A field always holds a number.
        txtDeductionChapVIA.Text = Val(txtTotalDeduction.Text)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR516.9.vb: this form calls it and has no copy of its own.
    Private Sub txtTotalLTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalLTCG.TextChanged, txtTotalCGSTCG.TextChanged
        ' A negative long-term total counts as 0, but a negative short-term total is kept. STCG
        ' -100 with LTCG -500 gives -100; STCG 300 with LTCG 200 gives 500.
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + If(Val(txtTotalLTCG.Text) < 0, 0, Val(txtTotalLTCG.Text))
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub txtTotalTCS_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTCS.TextChanged
        ' A blank TCS total, as left by an empty grid, gives 0 here through Val.
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    ' Taken from 011_SelriLia/src/frmITR517.14.vb: this form calls it and has no copy of its own.
    Private Sub txtTotalTDS3_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTDS2.TextChanged, txtTotalTDS3.TextChanged
        txtTDSPaid.Text = Val(txtTotalTDS2.Text) + Val(txtTotalTDS3.Text)
    End Sub
End Class
