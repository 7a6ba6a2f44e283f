' Backs a data-entry form built on FarPoint Spread grids and fills it from an XML file. Several
' grids take a combo or typed value of the form "code - text" and split it into two neighbouring
' cells. Some grids gain a row whenever the user advances past the end. One grid's change handler
' copies fixed cells into another grid. ImportFromXML loads a document, sets the namespace prefix
' state in nsmgr and strVar, runs a fixed sequence of import routines, then re-fires several grid
' change handlers before the final two imports.
Imports System.Xml

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the prefix "ITRForm" to the form's namespace so XPath queries can use it. ImportFromXML
    ''' rebuilds it on every import.
    ''' </summary>
    Dim nsmgr As XmlNamespaceManager
    ''' <summary>
    ''' Holds the prefix text "ITRForm:", set by ImportFromXML before any import routine runs.
    ''' </summary>
    Dim strVar As String

    ''' <summary>
    ''' Splits column 0 on "-" after a key is released. The part before the dash goes to column 1
    ''' and the part after it to column 0, so "A - B" becomes column 1 "A" and column 0 "B". Only
    ''' the first two pieces are used.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyUp
        Dim strValue As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strValue = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strValue, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strValue, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Records this grid in activeSpread so code elsewhere can tell which grid was clicked last.
    ''' </summary>
    Private Sub sprITR2SchFAD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAD.MouseDown
        activeSpread = sprITR2SchFAD
    End Sub
    ''' <summary>
    ''' When the user advances forward past the last cell, a row is appended, so the sheet grows one
    ''' row at a time as entry continues.
    ''' </summary>
    Private Sub sprITR2SchFAE_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext Then
            sprITR2SchFAE_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' After a combo closes in column 10, "X - Y" becomes column 10 "X" and column 11 "Y".
    ''' </summary>
    Private Sub sprSchITR2FAE_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAE.ComboCloseUp
        Dim strValue As String = ""
        If sprITR2SchFAE_Sheet1.Cells(e.Row, 10).Text.Contains("-") Then
            strValue = sprITR2SchFAE_Sheet1.Cells(e.Row, 10).Text
            sprITR2SchFAE_Sheet1.Cells(e.Row, 10).Text = Trim(Split(strValue, "-")(0))
            sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = Trim(Split(strValue, "-")(1))
        End If
        ' The cursor moves to column 12 whether or not a split happened.
        sprITR2SchFAE_Sheet1.SetActiveCell(e.Row, 12)
    End Sub
    Private Sub sprITR2SchFAF_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext Then
            sprITR2SchFAF_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same split as the FAE grid, but on columns 0 and 1. Column 0 keeps the part before the dash.
    ''' </summary>
    Private Sub sprSchITR2FAF_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim strValue As String = ""
        If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strValue = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strValue, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strValue, "-")(1))
        End If
        ' The cursor moves to column 2, the first cell after the split pair.
        sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    ''' <summary>
    ''' The key-down split keeps the part before the dash in column 0. The key-up handler below acts
    ''' only if column 0 still contains a dash, and it puts the before-dash part in column 1
    ''' instead.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyDown
        Dim strValue As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strValue = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strValue, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strValue, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' The reverse order of the key-down handler: "A - B" gives column 1 "A" and column 0 "B".
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyUp
        Dim strValue As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strValue = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strValue, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strValue, "-")(1))
        End If
    End Sub
    Private Sub sprITR2SchFAG_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAG.Advance
        If e.AdvanceNext Then
            sprITR2SchFAG_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Unlike the FAE and FAF combo handlers, this one leaves the active cell where it is after
    ''' splitting.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        Dim strValue As String = ""
        If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strValue = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strValue, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strValue, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Same pairing as FAF: key-down keeps the before-dash part in column 0, and key-up, if a dash
    ''' remains, swaps it into column 1.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAG.KeyDown
        Dim strValue As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strValue = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strValue, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strValue, "-")(1))
        End If
    End Sub
    Private Sub sprITR2SchFAG_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAG.KeyUp
        Dim strValue As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strValue = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strValue, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strValue, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Any change in sprOI recopies seven fixed column-4 cells into column 5 of sprSchBP. For
    ''' example, row 34 goes to row 30 and row 61 goes to row 45.
    ''' </summary>
    Private Sub sprOI_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOI.Change
        ' Val turns text into a number, reading leading digits and giving 0 for non-numeric text,
        ' so "1500" copies as 1500 and "abc" as 0.
        sprSchBP_Sheet1.Cells(30, 5).Value = Val(sprOI_Sheet1.Cells(34, 4).Value)
        sprSchBP_Sheet1.Cells(31, 5).Value = Val(sprOI_Sheet1.Cells(49, 4).Value)
        sprSchBP_Sheet1.Cells(32, 5).Value = Val(sprOI_Sheet1.Cells(60, 4).Value)
        sprSchBP_Sheet1.Cells(33, 5).Value = Val(sprOI_Sheet1.Cells(68, 4).Value)
        sprSchBP_Sheet1.Cells(34, 5).Value = Val(sprOI_Sheet1.Cells(85, 4).Value)
        sprSchBP_Sheet1.Cells(45, 5).Value = Val(sprOI_Sheet1.Cells(61, 4).Value)
        sprSchBP_Sheet1.Cells(46, 5).Value = Val(sprOI_Sheet1.Cells(76, 4).Value)
    End Sub
    ''' <summary>
    ''' Loads the named XML file into the shared XmlDoc and fills the form section by section. The
    ''' call order matters because the change handlers below run on data the earlier imports have
    ''' already placed.
    ''' </summary>
    Private Sub ImportFromXML(ByVal FileName As String)
        ' Every failing statement is skipped, so a bad file or a failing import routine does not
        ' stop the remaining steps. If Load fails, XmlDoc keeps whatever it held before.
        On Error Resume Next
        ' With no resolver, external DTDs and entities referenced by the file are not fetched.
        XmlDoc.XmlResolver = Nothing
        XmlDoc.Load(FileName)
        ' The prefix string and the namespace manager are both set before any import call, so they
        ' are in place for every routine that follows.
        strVar = "ITRForm:"
        nsmgr = New XmlNamespaceManager(XmlDoc.NameTable)

        nsmgr.AddNamespace("ITRForm", "http://incometaxindiaefiling.gov.in/Corpmaster")

        ' Part A sections are read first, then the schedules. Only ImportPartA_PL takes the
        ' document, prefix and manager as arguments.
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
        ' Each handler is invoked as if cell row 0, column 0 of its grid had changed, so whatever
        ' it derives runs on the imported values.
        sprIncChargebleIT3_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0))
        sprAdvanceTax_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAdvanceTax), 0, 0))
        sprTDS16A_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0))
        sprTDS26QB_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        sprTCS_Change(New System.Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        ' These two run last, after the handlers above have acted on the imported schedule data.
        ImportPartB_TI()
        ImportPartB_TTI()
    End Sub

End Class
