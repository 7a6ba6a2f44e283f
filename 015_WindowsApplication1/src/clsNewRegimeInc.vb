' Applies the new tax regime rules for the current assessee, whose assessment year, status, number
' and regime choice are read from shared fields on BriteRexMain. The income-head and deduction
' screens call into it for three jobs: showing the regime controls, checking by exact name or
' prefix which items the regime treats specially, and warning the user. Income per head and the
' ChaptVIADed amount are kept in the NewTaxRegimeInc table, one row per AssesseeNo and AY, written
' by UpdateTable and zeroed per head by DeleteIncIfIncomeHeadDeleted. Each query is built in the
' shared BriteRexMain.StrSql just before GetSqlvalue or RunSql runs it, so any earlier text there
' is overwritten.
Imports System.Web.UI.WebControls
Imports FarPoint.Win.Spread
Imports System.Windows.Forms.ListBox
Imports System.Web.UI.HtmlControls
Imports System.Linq
Imports BriteRex.API21

Public Class clsNewRegimeInc
    ''' <summary>
    ''' This method only turns controls on and never sets Visible back to False. An strIncType
    ''' outside the six cases below changes nothing.
    ''' </summary>
    Sub VisibleNewRegimeText(ByVal strIncType As String)
        ' strAY is compared as text, which orders correctly for year strings of the same shape:
        ' "2025-26" >= "2024-25" is True, while "2023-24" >= "2024-25" is False.
        If (BriteRexMain.strAY >= "2024-25" And BriteRexMain.strAssesseeStatus = "Individual" Or BriteRexMain.strAssesseeStatus = "HUF" Or BriteRexMain.strAssesseeStatus = "AOP" Or BriteRexMain.strAssesseeStatus = "BOI" Or BriteRexMain.strAssesseeStatus = "Artificial Juridical Person" Or BriteRexMain.strAssesseeStatus = "Co-operative Society" Or BriteRexMain.strAssesseeStatus = "Co-operative Bank" Or BriteRexMain.strAssesseeStatus = "Society Regd under Societies Regd Act") Then
            Select Case strIncType
                Case "AssesseeIndex"
                    frmAssesseeIndex.chkNewTaxRegime.Visible = True
                Case "Salary"
                    frmSalary.txtNewTaxRegime.Visible = True
                    frmSalary.lblNewTaxRegime.Visible = True
                Case "HP"
                    frmHouseProperty.txtNewTaxRegime.Visible = True
                    frmHouseProperty.lblNewTaxRegime.Visible = True
                Case "BP"
                    frmBusiness.txtNewTaxRegime.Visible = True
                    frmBusiness.lblNewTaxRegime.Visible = True
                Case "OS"
                    frmOtherSource.txtNewTaxRegime.Visible = True
                    frmOtherSource.lblNewTaxRegime.Visible = True
                Case "Deduction"
                    frmDeduction.txtNewTaxRegime.Visible = True
                    frmDeduction.lblNewTaxRegime.Visible = True
                    ' The switch button on the Deduction screen is shown only while the new regime
                    ' has not been chosen yet.
                    If BriteRexMain.blnNewTaxRegime = False Then
                        frmDeduction.btnNewTaxRegime.Visible = True
                    End If
            End Select
        ElseIf BriteRexMain.strAssesseeStatus = "Individual" Or BriteRexMain.strAssesseeStatus = "HUF" Or BriteRexMain.strAssesseeStatus = "Co-operative Society" Or BriteRexMain.strAssesseeStatus = "Co-operative Bank" Or BriteRexMain.strAssesseeStatus = "Society Regd under Societies Regd Act" Then

            ' This branch is reached only when the first condition is False, and it shows the same
            ' controls as the first branch.
            Select Case strIncType
                Case "AssesseeIndex"
                    frmAssesseeIndex.chkNewTaxRegime.Visible = True
                Case "Salary"
                    frmSalary.txtNewTaxRegime.Visible = True
                    frmSalary.lblNewTaxRegime.Visible = True
                Case "HP"
                    frmHouseProperty.txtNewTaxRegime.Visible = True
                    frmHouseProperty.lblNewTaxRegime.Visible = True
                Case "BP"
                    frmBusiness.txtNewTaxRegime.Visible = True
                    frmBusiness.lblNewTaxRegime.Visible = True
                Case "OS"
                    frmOtherSource.txtNewTaxRegime.Visible = True
                    frmOtherSource.lblNewTaxRegime.Visible = True
                Case "Deduction"
                    frmDeduction.txtNewTaxRegime.Visible = True
                    frmDeduction.lblNewTaxRegime.Visible = True
                    If BriteRexMain.blnNewTaxRegime = False Then
                        frmDeduction.btnNewTaxRegime.Visible = True
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' A fixed suffix is appended to the text, so "80C" yields "80C not allowable in case of New
    ''' Tax Regime.". ChapVIADeduction passes the whole first-column cell text here.
    ''' </summary>
    Public Sub NewRegimeMSG(ByVal strMessage As String)
        BriteRexMain.ShowErrorMessage(strMessage & " not allowable in case of New Tax Regime.")
    End Sub

    ''' <summary>
    ''' Returns True only for an exact match with one of the eight allowance names below. Any other
    ''' wording or spacing returns False.
    ''' </summary>
    Public Function SalaryInc(ByVal strType As String) As Boolean
        If strType = "House Rent Allowance" Then
            Return True
        ElseIf strType = "Entertainment Allowance" Then
            Return True
        ElseIf strType = "Leave Travel Concession sec 10(5)" Then
            Return True
        ElseIf strType = "Sec 10(13A)-House Rent Allowance" Then
            Return True
        ElseIf strType = "Sec 10(13A)-Allowance to meet expenditure incurred on house rent" Then
            Return True
        ElseIf strType = "Sec 10(5)-Leave Travel allowance" Then
            Return True
        ElseIf strType = "Sec 10(14)(i)-Prescribed Allowances or benefits (not in a nature of perquisite) specifically granted to meet expenses wholly, necessarily and exclusively and to the extent actually incurred, in performance of duties of office or employment" Then
            Return True
        ElseIf strType = "Sec 10(14)(ii)-Allowances or benefits not in a nature of perquisite specifically granted in performance of duties of office or employment" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Does nothing while the old regime is active, and it never restores colour or ReadOnly. A
    ''' later switch back therefore leaves the red columns and the locked txtProfTax as they were
    ''' set.
    ''' </summary>
    Public Sub HideSalaryColumn()
        If (BriteRexMain.blnNewTaxRegime = True) Then

            ' Only the colour of columns 10 and 11 changes here; the values in their cells are
            ' left untouched.
            frmSalary.sprSalaryForm16_Sheet1.Columns(10).BackColor = Color.Red
            frmSalary.sprSalaryForm16_Sheet1.Columns(11).BackColor = Color.Red

            ' Assigning 0 to Text stores "0" through VB's implicit conversion. This happens before
            ' the box is locked, so no amount can be typed into it afterwards.
            frmSalary.txtProfTax.Text = 0
            frmSalary.txtProfTax.BackColor = Color.Red
            frmSalary.txtProfTax.ReadOnly = True


        End If
    End Sub
    ''' <summary>
    ''' Returns True when intSelfOccupied is 3 or more. For 2 or less no Return runs, so the
    ''' function yields VB's default, False.
    ''' </summary>
    Public Function HPInc(ByVal intSelfOccupied As Int16) As Boolean
        If intSelfOccupied > 2 Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns the same four names that BPDeductionType accepts, each single-quoted and separated
    ''' by commas. For any status other than Individual or HUF it returns an empty string. Both
    ''' lists must be changed together.
    ''' </summary>
    Public Function BPDeduction() As String
        Dim strBPDed As String

        strBPDed = ""
        If BriteRexMain.strAssesseeStatus = "Individual" Or BriteRexMain.strAssesseeStatus = "HUF" Then
            strBPDed = "'Deduction in accordance with section 35AD','Deduction u/s 35 in excess of amount debited to P & L A/c','Deduction allowable u/s 32AD','Tea/coffee/rubber development account u/s 33AB'"
        End If
        Return strBPDed
    End Function
    ''' <summary>
    ''' Checks strType for an exact match against the four names in BPDeduction. Always returns
    ''' False when the status is not Individual or HUF.
    ''' </summary>
    Public Function BPDeductionType(ByVal strType As String) As Boolean

        If BriteRexMain.strAssesseeStatus = "Individual" Or BriteRexMain.strAssesseeStatus = "HUF" Then

            Select Case strType
                Case "Deduction in accordance with section 35AD"
                    Return True
                Case "Deduction u/s 35 in excess of amount debited to P & L A/c"
                    Return True
                Case "Deduction allowable u/s 32AD"
                    Return True
                Case "Tea/coffee/rubber development account u/s 33AB"
                    Return True
                Case Else
                    Return False
            End Select
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Only the exact text "Family Pension" returns True.
    ''' </summary>
    Public Function OSType(ByVal strType As String) As Boolean
        If strType = "Family Pension" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes one NewTaxRegimeInc row keyed by AssesseeNo and AY, and does so only for Individual
    ''' and HUF assessees. For Salary, HP, BP and OS, dblInc goes into that head's income column.
    ''' For Deduction, dblInc is the ChaptVIADed amount and the seven optional after-setoff values
    ''' fill their own columns.
    ''' </summary>
    Public Sub UpdateTable(ByVal dblInc As Double, ByVal strIncType As String, Optional ByVal dblSalSetoff As Double = 0, Optional ByVal dblHPSetoff As Double = 0, Optional ByVal dblBPSetoff As Double = 0, Optional ByVal dblSpeculationIncAfterSetoff As Double = 0, Optional ByVal dblSpecifiedAftSetoff As Double = 0, Optional ByVal dblSTCGAppAfterSetoff As Double = 0, Optional ByVal dblOSSetoff As Double = 0)
        If BriteRexMain.strAssesseeStatus = "Individual" Or BriteRexMain.strAssesseeStatus = "HUF" Then
            BriteRexMain.StrSql = "select count(*) from NewTaxRegimeInc Where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString() & " and AY='" & BriteRexMain.strAY.ToString() & "'"

            ' A count above zero means the row already exists, so only this income type's columns
            ' are updated and the other heads keep their saved values.
            If Val(GetSqlvalue(BriteRexMain.StrSql, Nothing).ToString()) > 0 Then
                Select Case strIncType
                    Case "Salary"
                        BriteRexMain.StrSql = "Update NewTaxRegimeInc Set SalaryInc=" & dblInc.ToString() & " Where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString() & " and AY='" & BriteRexMain.strAY.ToString() & "'"
                    Case "HP"
                        BriteRexMain.StrSql = "Update NewTaxRegimeInc Set HPInc=" & dblInc.ToString() & " Where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString() & " and AY='" & BriteRexMain.strAY.ToString() & "'"
                    Case "BP"
                        BriteRexMain.StrSql = "Update NewTaxRegimeInc Set BPInc=" & dblInc.ToString() & " Where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString() & " and AY='" & BriteRexMain.strAY.ToString() & "'"
                    Case "OS"
                        BriteRexMain.StrSql = "Update NewTaxRegimeInc Set OSInc=" & dblInc.ToString() & " Where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString() & " and AY='" & BriteRexMain.strAY.ToString() & "'"
                    Case "Deduction"
                        ' Deduction overwrites all seven after-setoff columns at once, and any
                        ' optional argument that is not passed is written as 0. For example,
                        ' passing only dblSalSetoff resets the HP, BP, OS, speculation, specified
                        ' and STCG values to 0.
                        BriteRexMain.StrSql = "Update NewTaxRegimeInc Set SalaryIncAftSetoff=" & dblSalSetoff.ToString() & ",HPIncAftSetoff=" & dblHPSetoff.ToString() & ",BPIncAftSetoff=" & dblBPSetoff.ToString() & ",OSIncAftSetoff=" & dblOSSetoff.ToString() & ",SpeculationAftSetOff=" & dblSpeculationIncAfterSetoff.ToString() & ",SpecifiedAftSetoff=" & dblSpecifiedAftSetoff.ToString() & ",STCGAppAfterSetoff=" & dblSTCGAppAfterSetoff.ToString() & ", ChaptVIADed=" & dblInc.ToString() & " Where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString() & " and AY='" & BriteRexMain.strAY.ToString() & "'"
                End Select
                RunSql(BriteRexMain.StrSql)
            Else
                ' A new row receives AssesseeNo, AY and only the columns for this income type. The
                ' other columns get whatever the table defines for an omitted column.
                Select Case strIncType
                    Case "Salary"
                        BriteRexMain.StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,SalaryInc)values(" & BriteRexMain.intAssesseeNo.ToString() & ",'" & BriteRexMain.strAY & "'," & dblInc.ToString() & ")"
                    Case "HP"
                        BriteRexMain.StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,HPInc)values(" & BriteRexMain.intAssesseeNo.ToString() & ",'" & BriteRexMain.strAY & "'," & dblInc.ToString() & ")"
                    Case "BP"
                        BriteRexMain.StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,BPInc)values(" & BriteRexMain.intAssesseeNo.ToString() & ",'" & BriteRexMain.strAY & "'," & dblInc.ToString() & ")"
                    Case "OS"
                        BriteRexMain.StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,OSInc)values(" & BriteRexMain.intAssesseeNo.ToString() & ",'" & BriteRexMain.strAY & "'," & dblInc.ToString() & ")"
                    Case "Deduction"
                        BriteRexMain.StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,ChaptVIADed,SalaryIncAftSetoff,HPIncAftSetoff,BPIncAftSetoff,SpeculationAftSetOff,SpecifiedAftSetoff,STCGAppAfterSetoff,OSIncAftSetoff)values(" & BriteRexMain.intAssesseeNo.ToString() & ",'" & BriteRexMain.strAY & "'," & dblInc.ToString() & "," & dblSalSetoff.ToString() & "," & dblHPSetoff.ToString() & "," & dblBPSetoff.ToString() & "," & dblSpeculationIncAfterSetoff.ToString() & "," & dblSpecifiedAftSetoff.ToString() & "," & dblSTCGAppAfterSetoff.ToString() & "," & dblOSSetoff.ToString() & ")"
                End Select
                RunSql(BriteRexMain.StrSql)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Zeroes figures rather than deleting the row: only the chosen head's income and after-setoff
    ''' columns are set to 0. BP also clears SpeculationAftSetOff and SpecifiedAftSetoff.
    ''' ChaptVIADed and STCGAppAfterSetoff are left as they are, and unlike UpdateTable no status
    ''' check is made.
    ''' </summary>
    Public Sub DeleteIncIfIncomeHeadDeleted(ByVal strIncType As String)
        Select Case strIncType
            Case "Salary"
                BriteRexMain.StrSql = "Update NewTaxRegimeInc Set SalaryInc=0,SalaryIncAftSetoff=0 Where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString() & " and AY='" & BriteRexMain.strAY.ToString() & "'"
            Case "HP"
                BriteRexMain.StrSql = "Update NewTaxRegimeInc Set HPInc=0,HPIncAftSetoff=0 Where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString() & " and AY='" & BriteRexMain.strAY.ToString() & "'"
            Case "BP"
                BriteRexMain.StrSql = "Update NewTaxRegimeInc Set BPInc=0,BPIncAftSetoff=0,SpeculationAftSetOff=0,SpecifiedAftSetoff=0 Where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString() & " and AY='" & BriteRexMain.strAY.ToString() & "'"
            Case "OS"
                BriteRexMain.StrSql = "Update NewTaxRegimeInc Set OSInc=0,OSIncAftSetoff=0 Where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString() & " and AY='" & BriteRexMain.strAY.ToString() & "'"
        End Select
        RunSql(BriteRexMain.StrSql)
    End Sub
    ''' <summary>
    ''' Reads the first-column text of the active row. The four prefixes return False and leave the
    ''' row alone. Any other non-empty text shows the not-allowable message, sets columns 2 and 3 to
    ''' 0 and returns True. An empty cell reaches no Return and so yields False.
    ''' </summary>
    Public Function ChapVIADeduction(ByRef sprSpread As FarPoint.Win.Spread.SheetView) As Boolean
        If sprSpread.Cells(sprSpread.ActiveRowIndex, 0).Text.StartsWith("80CCD(2)") Or sprSpread.Cells(sprSpread.ActiveRowIndex, 0).Text.StartsWith("80JJAA") Or sprSpread.Cells(sprSpread.ActiveRowIndex, 0).Text.StartsWith("80LA(1A)") Or sprSpread.Cells(sprSpread.ActiveRowIndex, 0).Text.StartsWith("80CCH(2)") Then
            Return False
        Else
            If sprSpread.Cells(sprSpread.ActiveRowIndex, 0).Text <> "" Then
                NewRegimeMSG(sprSpread.Cells(sprSpread.ActiveRowIndex, 0).Text)
                sprSpread.Cells(sprSpread.ActiveRowIndex, 2).Text = 0
                sprSpread.Cells(sprSpread.ActiveRowIndex, 3).Text = 0
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Uses the same four prefixes as ChapVIADeduction, but True here marks a deduction that is not
    ''' blocked. Matching uses StartsWith, so any text beginning with "80CCD(2)" returns True.
    ''' </summary>
    Public Function ChapVIADeductionApp(ByVal strDed As String) As Boolean
        If strDed.StartsWith("80CCH(2)") Then
            Return True
        ElseIf strDed.StartsWith("80CCD(2)") Then
            Return True
        ElseIf strDed.StartsWith("80JJAA") Then
            Return True
        ElseIf strDed.StartsWith("80LA(1A)") Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' strFirst and strSecond are Doubles compared for exact equality. The warning appears only for
    ''' AY "2021-22" onward (compared as text), with the new regime on and status Individual or HUF.
    ''' For example, 500000 against 450000 shows the message, while equal values show nothing.
    ''' </summary>
    Public Sub MatchIncome(ByVal strFirst As Double, ByVal strSecond As Double)
        If BriteRexMain.strAY >= "2021-22" And BriteRexMain.blnNewTaxRegime = True And (BriteRexMain.strAssesseeStatus = "Individual" Or BriteRexMain.strAssesseeStatus = "HUF") Then
            If strFirst <> strSecond Then
                BriteRexMain.ShowErrorMessage("Please verify Income and Deduction in case of New Tax Regime.")
            End If
        End If
    End Sub
End Class
