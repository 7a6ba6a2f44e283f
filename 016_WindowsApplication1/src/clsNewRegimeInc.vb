''' <summary>
''' Controls which items and income figures are allowed under the new tax regime for the current
''' assessee, and stores those figures. VisibleNewRegimeText, HideSalaryColumn and NewRegimeMSG act
''' on the income forms. SalaryInc, HPInc, BPDeductionType, OSType and the two ChapVIA functions
''' classify individual entries by their exact text or prefix. UpdateTable and
''' DeleteIncIfIncomeHeadDeleted keep one NewTaxRegimeInc row per AssesseeNo and AY in step with the
''' forms. The methods read the shared values strAssesseeStatus, blnNewTaxRegime, intAssesseeNo and
''' strAY, and they assign the shared StrSql before passing it to Connect.
''' </summary>
Public Class clsNewRegimeInc
    ''' <summary>
    ''' Only the five statuses listed get any change, and an unknown strIncType changes nothing.
    ''' This method only ever sets Visible to True, so hiding these controls has to happen somewhere
    ''' else.
    ''' </summary>
    Public Sub VisibleNewRegimeText(ByVal strIncType As String)
        If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank" Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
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
                    ' Unlike the other controls, the Deduction form's button is shown only while
                    ' blnNewTaxRegime is False.
                    If blnNewTaxRegime = False Then
                        frmDeduction.btnNewTaxRegime.Visible = True
                    End If
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Appends a fixed suffix to the caller's text, so "80C" is shown as "80C not allowable in case
    ''' of New Tax Regime."
    ''' </summary>
    Public Sub NewRegimeMSG(ByVal strMessage As String)
        BriteRexMain.ShowErrorMessage(strMessage & " not allowable in case of New Tax Regime.")
    End Sub

    ''' <summary>
    ''' Returns True for the house rent, entertainment and leave travel labels, each matched by its
    ''' exact full text, including the two alternative 10(13A) wordings. Any other text, including
    ''' an empty string, gives False.
    ''' </summary>
    Public Function SalaryInc(ByVal strType As String) As Boolean
        Select Case strType
            Case "House Rent Allowance"
                Return True
            Case "Entertainment Allowance"
                Return True
            Case "Leave Travel Concession sec 10(5)"
                Return True
            Case "Sec 10(13A)-House Rent Allowance", "Sec 10(13A)-Allowance to meet expenditure incurred on house rent"
                Return True
            Case "Sec 10(5)-Leave Travel allowance"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Runs only when blnNewTaxRegime is True. It marks Form 16 columns 10 and 11 red, forces
    ''' professional tax to zero and locks that box. Nothing here undoes these changes when the flag
    ''' is False.
    ''' </summary>
    Public Sub HideSalaryColumn()
        If blnNewTaxRegime = True Then
            frmSalary.sprSalaryForm16_Sheet1.Columns(10).BackColor = Color.Red
            frmSalary.sprSalaryForm16_Sheet1.Columns(11).BackColor = Color.Red
            ' The integer 0 is converted implicitly to the text "0".
            frmSalary.txtProfTax.Text = 0
            frmSalary.txtProfTax.BackColor = Color.Red
            frmSalary.txtProfTax.ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' Returns True only for values above 2. For 2 or less the function reaches its end and returns
    ''' the Boolean default, False.
    ''' </summary>
    Public Function HPInc(ByVal intSelfOccupied As Short) As Boolean
        If intSelfOccupied > 2 Then
            Return True
        End If

    End Function


    ''' <summary>
    ''' Gives the same four labels that BPDeductionType accepts, each in single quotes and separated
    ''' by commas, so the two methods must be edited together. Any status other than Individual or
    ''' HUF gets an empty string.
    ''' </summary>
    Public Function BPDeduction() As String
        Dim strType As String = ""
        If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
            strType = "'Deduction in accordance with section 35AD','Deduction u/s 35 in excess of amount debited to P & L A/c','Deduction allowable u/s 32AD','Tea/coffee/rubber development account u/s 33AB'"
        End If
        Return strType
    End Function
    ''' <summary>
    ''' Mirrors BPDeduction. It returns True only for Individual or HUF and only for one of its four
    ''' exact labels.
    ''' </summary>
    Public Function BPDeductionType(ByVal strType As String) As Boolean
        If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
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
    ''' Only the exact text "Family Pension" counts; anything else gives False.
    ''' </summary>
    Public Function OSType(ByVal strType As String) As Boolean
        If strType = "Family Pension" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Acts only for Individual or HUF. It counts the rows for this assessee and AY, then updates
    ''' the column that strIncType selects or inserts a new row. For example, Salary 50000 with no
    ''' existing row inserts (AssesseeNo, AY, 50000), and a later call with 60000 updates SalaryInc
    ''' to 60000. For "Deduction", dblInc is the Chapter VI-A amount and the optional setoff values
    ''' fill the after-setoff columns.
    ''' </summary>
    Public Sub UpdateTable(ByVal dblInc As Double, ByVal strIncType As String, Optional ByVal dblSalSetoff As Double = 0, Optional ByVal dblHPSetoff As Double = 0, Optional ByVal dblBPSetoff As Double = 0, Optional ByVal dblSpeculationIncAfterSetoff As Double = 0, Optional ByVal dblSpecifiedAftSetoff As Double = 0, Optional ByVal dblSTCGAppAfterSetoff As Double = 0, Optional ByVal dblOSSetoff As Double = 0)
        If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
            StrSql = "select count(*) from NewTaxRegimeInc Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            ' Val turns the count text into a number; text that is not a number becomes 0 and
            ' leads to an insert.
            If Val(Connect.GetSqlvalue(StrSql, Nothing).ToString) > 0 Then
                Select Case strIncType
                    Case "Salary"
                        StrSql = "Update NewTaxRegimeInc Set SalaryInc=" & dblInc.ToString & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                    Case "HP"
                        StrSql = "Update NewTaxRegimeInc Set HPInc=" & dblInc.ToString & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                    Case "BP"
                        StrSql = "Update NewTaxRegimeInc Set BPInc=" & dblInc.ToString & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                    Case "OS"
                        StrSql = "Update NewTaxRegimeInc Set OSInc=" & dblInc.ToString & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                    Case "Deduction"
                        ' All seven after-setoff columns are written together, so any optional
                        ' argument left out is stored as 0.
                        StrSql = "Update NewTaxRegimeInc Set SalaryIncAftSetoff=" & dblSalSetoff.ToString & ",HPIncAftSetoff=" & dblHPSetoff.ToString & ",BPIncAftSetoff=" & dblBPSetoff.ToString & ",OSIncAftSetoff=" & dblOSSetoff.ToString & ",SpeculationAftSetOff=" & dblSpeculationIncAfterSetoff.ToString & ",SpecifiedAftSetoff=" & dblSpecifiedAftSetoff.ToString & ",STCGAppAfterSetoff=" & dblSTCGAppAfterSetoff.ToString & ", ChaptVIADed=" & dblInc.ToString & " Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                End Select
                Connect.RunSql(StrSql)
            Else
                Select Case strIncType
                    Case "Salary"
                        ' Each insert fills only its own income column; the table supplies the
                        ' other columns.
                        StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,SalaryInc)values(" & intAssesseeNo.ToString & ",'" & strAY & "'," & dblInc.ToString & ")"
                    Case "HP"
                        StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,HPInc)values(" & intAssesseeNo.ToString & ",'" & strAY & "'," & dblInc.ToString & ")"
                    Case "BP"
                        StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,BPInc)values(" & intAssesseeNo.ToString & ",'" & strAY & "'," & dblInc.ToString & ")"
                    Case "OS"
                        StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,OSInc)values(" & intAssesseeNo.ToString & ",'" & strAY & "'," & dblInc.ToString & ")"
                    Case "Deduction"
                        StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,ChaptVIADed,SalaryIncAftSetoff,HPIncAftSetoff,BPIncAftSetoff,SpeculationAftSetOff,SpecifiedAftSetoff,STCGAppAfterSetoff,OSIncAftSetoff)values(" & intAssesseeNo.ToString & ",'" & strAY & "'," & dblInc.ToString & "," & dblSalSetoff.ToString & "," & dblHPSetoff.ToString & "," & dblBPSetoff.ToString & "," & dblSpeculationIncAfterSetoff.ToString & "," & dblSpecifiedAftSetoff.ToString & "," & dblSTCGAppAfterSetoff.ToString & "," & dblOSSetoff.ToString & ")"
                End Select
                Connect.RunSql(StrSql)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Zeroes the raw and after-setoff columns for a removed income head, and for BP also the
    ''' speculation and specified columns. The row itself stays. This runs whatever the assessee
    ''' status is, and it leaves ChaptVIADed and STCGAppAfterSetoff untouched.
    ''' </summary>
    Public Sub DeleteIncIfIncomeHeadDeleted(ByVal strIncType As String)
        Select Case strIncType
            Case "Salary"
                StrSql = "Update NewTaxRegimeInc Set SalaryInc=0,SalaryIncAftSetoff=0 Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            Case "HP"
                StrSql = "Update NewTaxRegimeInc Set HPInc=0,HPIncAftSetoff=0 Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            Case "BP"
                StrSql = "Update NewTaxRegimeInc Set BPInc=0,BPIncAftSetoff=0,SpeculationAftSetOff=0,SpecifiedAftSetoff=0 Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            Case "OS"
                StrSql = "Update NewTaxRegimeInc Set OSInc=0,OSIncAftSetoff=0 Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        End Select
        Connect.RunSql(StrSql)
    End Sub
    ''' <summary>
    ''' Reads column 0 of the active row. Rows starting with 80CCD(2), 80JJAA or 80LA(1A) are
    ''' allowed and return False. Any other row triggers the message, has columns 2 and 3 cleared to
    ''' 0, and returns True. True therefore means the row was rejected. These prefixes mirror
    ''' ChapVIADeductionApp with the opposite result.
    ''' </summary>
    Public Function ChapVIADeduction(ByRef sprSpread As FarPoint.Win.Spread.SheetView) As Boolean
        If sprSpread.Cells(sprSpread.ActiveRowIndex, 0).Text.StartsWith("80CCD(2)") Or sprSpread.Cells(sprSpread.ActiveRowIndex, 0).Text.StartsWith("80JJAA") Or sprSpread.Cells(sprSpread.ActiveRowIndex, 0).Text.StartsWith("80LA(1A)") Then
            Return False
        Else
            NewRegimeMSG(sprSpread.Cells(sprSpread.ActiveRowIndex, 0).Text)
            sprSpread.Cells(sprSpread.ActiveRowIndex, 2).Text = 0
            sprSpread.Cells(sprSpread.ActiveRowIndex, 3).Text = 0
            Return True
        End If
    End Function
    ''' <summary>
    ''' Matches by prefix, so "80CCD(2) employer contribution" returns True while "80CCD(1)" returns
    ''' False.
    ''' </summary>
    Public Function ChapVIADeductionApp(ByVal strDed As String) As Boolean
        If strDed.StartsWith("80CCD(2)") Then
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
    ''' Both parameters are Double despite their names. The AY test compares strings: "2022-23"
    ''' &gt;= "2021-22" passes, while "2020-21" does not. Any difference at all triggers the
    ''' warning, for example 100000 against 100000.01.
    ''' </summary>
    Public Sub MatchIncome(ByVal strFirst As Double, ByVal strSecond As Double)
        If strAY >= "2021-22" And blnNewTaxRegime = True Then
            If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Then
                If strFirst <> strSecond Then
                    ShowErrorMessage("Please verify Income and Deduction in case of New Tax Regime.")
                End If
            End If
        End If
    End Sub

End Class
