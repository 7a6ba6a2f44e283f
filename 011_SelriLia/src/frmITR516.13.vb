' Part of a tax return form that uses several FarPoint spreadsheets. Key and combo handlers split
' a hyphenated entry in the first column of the foreign asset sheets into two cells. A change
' handler copies selected totals from the other-income sheet into the business-profit sheet.
' ImportFromXML loads a return XML file and fills the sheets schedule by schedule. It then runs
' several change handlers by hand so their totals reflect the imported data, and imports Part B
' last.
Imports System
Imports System.Data.SqlClient
Imports System.IO.Directory
Imports System.Xml
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.CalcEngine
Imports Microsoft.Office.Interop
Imports System.Windows.Forms.WebBrowser
Imports System.Runtime.InteropServices
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Namespace manager that maps the "ITRForm" prefix; ImportFromXML replaces it on each import.
    ''' </summary>
    Dim nsmgr As XmlNamespaceManager
    ''' <summary>
    ''' Prefix text "ITRForm:" that ImportFromXML sets and passes to ImportPartA_PL for its XPath
    ''' queries.
    ''' </summary>
    Dim strVar As String

#Region "Part A-OI"

    ''' <summary>
    ''' If the active row's first cell holds a hyphen, the text before the first hyphen stays in
    ''' column 0 and the text after it goes to column 1, both trimmed. For example, "AB - Name"
    ''' gives "AB" and "Name". With "A-B-C", only "A" and "B" are kept.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAF.KeyDown
        Dim strCountry As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCountry = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(1))

        End If
    End Sub

   
    ''' <summary>
    ''' Uses the same split as KeyDown, but the order is swapped: the text before the hyphen goes to
    ''' column 1 and the text after it to column 0. It only acts if column 0 still holds a hyphen
    ''' when the key is released.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAF.KeyUp
        Dim strCountry As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCountry = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(1))
        End If
    End Sub

    
    ''' <summary>
    ''' When the grid reports a forward advance, one empty row is appended, so the user can keep
    ''' entering rows.
    ''' </summary>
    Private Sub sprITR2SchFAG_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchFAG.Advance
        If e.AdvanceNext = True Then
            With sprITR2SchFAG_Sheet1
                .RowCount += 1
            End With
        End If
    End Sub

   
    ''' <summary>
    ''' Runs when a combo closes in the row being edited (e.Row), not the active row. It splits the
    ''' chosen text at the first hyphen into column 0 and column 1.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        Dim strCountry As String = ""
        If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strCountry = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strCountry, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strCountry, "-")(1))
        End If

    End Sub

    
    ''' <summary>
    ''' Same split as the combo handler, applied to the active row when a key is pressed.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAG.KeyDown
        Dim strCountry As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCountry = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(1))

        End If
    End Sub

  
    ''' <summary>
    ''' Like the other KeyUp handler, this puts the text before the hyphen in column 1 and the text
    ''' after it in column 0.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAG.KeyUp
        Dim strCountry As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCountry = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(1))
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Every edit recopies all seven totals from column 4 of the other-income sheet into column 5
    ''' of the business-profit sheet. Val reads the leading number, so blank or non-numeric cells
    ''' become 0.
    ''' </summary>
    Private Sub sprOI_Change(sender As Object, e As ChangeEventArgs) Handles sprOI.Change
        sprSchBP_Sheet1.Cells(28, 5).Value = Val(sprOI_Sheet1.Cells(34, 4).Value)
        sprSchBP_Sheet1.Cells(29, 5).Value = Val(sprOI_Sheet1.Cells(49, 4).Value)
        sprSchBP_Sheet1.Cells(30, 5).Value = Val(sprOI_Sheet1.Cells(59, 4).Value)
        sprSchBP_Sheet1.Cells(31, 5).Value = Val(sprOI_Sheet1.Cells(67, 4).Value)
        sprSchBP_Sheet1.Cells(32, 5).Value = Val(sprOI_Sheet1.Cells(83, 4).Value)
        sprSchBP_Sheet1.Cells(43, 5).Value = Val(sprOI_Sheet1.Cells(60, 4).Value)
        sprSchBP_Sheet1.Cells(44, 5).Value = Val(sprOI_Sheet1.Cells(75, 4).Value)
    End Sub

#Region "Part A-Import"
#Region "ImportFromXML"
    Private Sub ImportFromXML(FileName As String)
        ' With Resume Next, a failed load or a failing import routine is skipped and the later
        ' routines still run.
        On Error Resume Next
        XmlDoc.Load(FileName)
        strVar = "ITRForm:"

        ' The manager is built from the loaded document's name table before any import routine
        ' runs.
        nsmgr = New XmlNamespaceManager(XmlDoc.NameTable)
        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/Corpmaster")
        ImportPartA_GEN1()
        ImportPartA_GEN2()
        ImportPARTA_BS()
        ImportPartA_PL(XmlDoc, strVar, "PARTA_PL", nsmgr)
        ImportPartA_OI()
        ImportPARTA_QD()
        ImportVerification_HP()
        ImportITR5ScheduleBP()
        ImportScheduleDPM()
        ImportScheduleDOA()
        ImportScheduleDEP_DCG()
        ImportScheduleESR_OS()
        ImportScheduleCGFor23()
        ImportScheduleCYLA()
        ImportScheduleBFLA()
        ImportScheduleCFL()
        ImportITR4ScheduleUD_10A_10AA()
        ImportSchedule80G()
        ImportSchedule80IA_80IB_80IC()
        ImportScheduleVIA()
        ImportITRScheduleAMT_AMTC()
        ImportScheduleSI_EI_IT_TDS2_TDS3_TCS()
        ImportItrScheduleFsiAy2014()
        ImportScheduleTR1()
        ImportScheduleFA()
        ' These handlers get dummy event arguments at cell (0,0), so their recalculations run once
        ' on the imported values.
        sprIncChargebleIT3_Change(New Object, New ChangeEventArgs(New SpreadView(sprIncChargebleIT3), 0, 0))
        sprAdvanceTax_Change(New Object, New ChangeEventArgs(New SpreadView(sprAdvanceTax), 0, 0))
        sprTDS16A_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS16A), 0, 0))
        sprTDS26QB_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS26QB), 0, 0))
        sprTCS_Change(New Object, New ChangeEventArgs(New SpreadView(sprTCS), 0, 0))
        ' Part B is imported after the handlers above have recalculated.
        ImportPartB_TI()
        ImportPartB_TTI()
    End Sub

#End Region

#End Region

End Class
