Imports System.Xml

' Members that frmITR2 calls and that stand nowhere in the code, written from their callers.
Partial Class frmITR2

    ' The schedules of the Word return (WordPrint): each fills the "[Schedule:Control]" fields of its schedule in ITRDoc.
    Private Sub PopulateWord5A()
        PopulateWordSchedule(ITRDoc, Me, "5A")
    End Sub

    Private Sub PopulateWord80GA()
        PopulateWordSchedule(ITRDoc, Me, "80GA")
    End Sub

    Private Sub PopulateWord80GB()
        PopulateWordSchedule(ITRDoc, Me, "80GB")
    End Sub

    Private Sub PopulateWord80GC()
        PopulateWordSchedule(ITRDoc, Me, "80GC")
    End Sub

    Private Sub PopulateWord80GD()
        PopulateWordSchedule(ITRDoc, Me, "80GD")
    End Sub

    ' The acknowledgement of a return filed without digital signature: a Word document of its own.
    Private Sub PopulateWordAcknowledgement16()
        PopulateWordDocument(Me, txtPAN.Text, "Acknowledgement16")
    End Sub

    Private Sub PopulateWordBankSchedule()
        PopulateWordSchedule(ITRDoc, Me, "BankSchedule")
    End Sub

    Private Sub PopulateWordCG()
        PopulateWordSchedule(ITRDoc, Me, "CG")
    End Sub

    Private Sub PopulateWordEI()
        PopulateWordSchedule(ITRDoc, Me, "EI")
    End Sub

    Private Sub PopulateWordFA()
        PopulateWordSchedule(ITRDoc, Me, "FA")
    End Sub

    Private Sub PopulateWordFSI()
        PopulateWordSchedule(ITRDoc, Me, "FSI")
    End Sub

    Private Sub PopulateWordLossese()
        PopulateWordSchedule(ITRDoc, Me, "Lossese")
    End Sub

    Private Sub PopulateWordOS()
        PopulateWordSchedule(ITRDoc, Me, "OS")
    End Sub

    Private Sub PopulateWordPI()
        PopulateWordSchedule(ITRDoc, Me, "PI")
    End Sub

    Private Sub PopulateWordSI()
        PopulateWordSchedule(ITRDoc, Me, "SI")
    End Sub

    Private Sub PopulateWordSPI()
        PopulateWordSchedule(ITRDoc, Me, "SPI")
    End Sub

    Private Sub PopulateWordSalary()
        PopulateWordSchedule(ITRDoc, Me, "Salary")
    End Sub

    Private Sub PopulateWordSchHP()
        PopulateWordSchedule(ITRDoc, Me, "SchHP")
    End Sub

    Private Sub PopulateWordTDS()
        PopulateWordSchedule(ITRDoc, Me, "TDS")
    End Sub

    Private Sub PopulateWordTRPTR()
        PopulateWordSchedule(ITRDoc, Me, "TRPTR")
    End Sub

    Private Sub PopulateWordVIA()
        PopulateWordSchedule(ITRDoc, Me, "VIA")
    End Sub

    ' Part B-TI and Part B-TTI of the return, written as frmITR3's GenerateXML writes them (same boxes;
    ' ITR-2 has no income from business), and read back by ImportPartB_TIAndPartB_TTI.
    Private Sub GeneratePartB_TI(ByRef exXMlWriter As XmlTextWriter, ByVal strXmlCreator As String)
        ' GeneratePartA_GEN1 writes into the open ITR3 element between Form_ITR3 and PartB-TI. It
        ' must be called at exactly this point.
        GeneratePartA_GEN1(exXMlWriter, strXmlCreator)
        exXMlWriter.WriteStartElement(strXmlCreator & "PartB-TI")
        ' Val reads only the leading number and gives 0 for blank or non-numeric text. Thousands
        ' separators cut the value short, for example Val("1,200") is 1. This applies to every
        ' amount written with Val in this method.
        exXMlWriter.WriteElementString(strXmlCreator & "Salaries", Val(Me.txtSalIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "IncomeFromHP", Val(Me.txtHPIncome.Text))
        exXMlWriter.WriteStartElement(strXmlCreator & "CapGain")
        exXMlWriter.WriteStartElement(strXmlCreator & "ShortTerm")
        exXMlWriter.WriteElementString(strXmlCreator & "ShortTerm15Per", Val(Me.txtSTCG15Per.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "ShortTerm30Per", Val(Me.txtSTCG30Per.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "ShortTermAppRate", Val(Me.txtSTCGAppRate.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotalShortTerm", Val(Me.txtTotalSTCG.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteStartElement(strXmlCreator & "LongTerm")
        exXMlWriter.WriteElementString(strXmlCreator & "LongTerm10Per", Val(Me.txtLTCG10Per.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "LongTerm20Per", Val(Me.txtLTCG20Per.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotalLongTerm", Val(Me.txtLTCG.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteElementString(strXmlCreator & "TotalCapGains", Val(Me.txtCGIncome.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteStartElement(strXmlCreator & "IncFromOS")
        exXMlWriter.WriteElementString(strXmlCreator & "OtherSrcThanOwnRaceHorse", Val(Me.txtOtherIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "IncChargblSplRate", Val(Me.txtIncSplRate.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "FromOwnRaceHorse", Val(Me.txtRaceHorseIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotIncFromOS", Val(Me.txtTotalOtherSourceIncome.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteElementString(strXmlCreator & "TotalTI", Val(Me.txtTotal.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "CurrentYearLoss", Val(Me.txtLossesOfCurrentYear.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "BalanceAfterSetoffLosses", Val(Me.txtBalanceAftSetOff.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "BroughtFwdLossesSetoff", Val(Me.txtBfLossesSetOff.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "GrossTotalIncome", Val(Me.txtGrossTotalIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "IncChargeTaxSplRate111A112", Val(Me.txtSplIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "DeductionsUnderScheduleVIA", Val(Me.txtDeductionChapVIA.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotalIncome", Val(Me.txtBalanceTotalIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "IncChargeableTaxSplRates", Val(Me.txtSchSITotalIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "NetAgricultureIncomeOrOtherIncomeForRate", Val(Me.txtAgriIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "AggregateIncome", Val(Me.txtAggregateIncome.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "LossesOfCurrentYearCarriedFwd", Val(Me.txtLossesOfCrYear.Text))
        exXMlWriter.WriteEndElement()
    End Sub

    Private Sub GeneratePartB_TTI(ByRef exXMlWriter As XmlTextWriter, ByVal strXmlCreator As String)
        Dim i As Integer
        exXMlWriter.WriteStartElement(strXmlCreator & "PartB_TTI")
        exXMlWriter.WriteStartElement(strXmlCreator & "ComputationOfTaxLiability")
        exXMlWriter.WriteStartElement(strXmlCreator & "TaxPayableOnTI")
        exXMlWriter.WriteElementString(strXmlCreator & "TaxAtNormalRatesOnAggrInc", Val(Me.txtNormalRateTax.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TaxAtSpecialRates", Val(Me.txtSplRateTax.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "RebateOnAgriInc", Val(Me.txtRebate.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TaxPayableOnTotInc", Val(Me.txtTaxPayableOnTotalIncome.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteElementString(strXmlCreator & "Rebate87A", Val(Me.txtRebate87A.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TaxPayableOnRebate", Val(Me.txtTaxPybleOnRebate.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "SurchargeOnAboveCrore", Val(Me.txtSurcharge.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "EducationCess", Val(Me.txtEduCess.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "GrossTaxLiability", Val(Me.txtGrossTaxLiability.Text))
        exXMlWriter.WriteStartElement(strXmlCreator & "TaxRelief")
        exXMlWriter.WriteElementString(strXmlCreator & "Section89", Val(Me.txtRelief89.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "Section90", Val(Me.txtRelief90.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "Section91", Val(Me.txtRelief91.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotTaxRelief", Val(Me.txtTotalRelief.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteElementString(strXmlCreator & "NetTaxLiability", Val(Me.txtNetTaxLiability.Text))
        exXMlWriter.WriteStartElement(strXmlCreator & "IntrstPay")
        exXMlWriter.WriteElementString(strXmlCreator & "IntrstPayUs234A", Val(Me.txtInt234A.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "IntrstPayUs234B", Val(Me.txtInt234B.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "IntrstPayUs234C", Val(Me.txtInt234C.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotalIntrstPay", Val(Me.txtTotalInterest.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteElementString(strXmlCreator & "AggregateTaxInterestLiability", Val(Me.txtAggregateLiability.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteStartElement(strXmlCreator & "TaxPaid")
        exXMlWriter.WriteStartElement(strXmlCreator & "TaxesPaid")
        exXMlWriter.WriteElementString(strXmlCreator & "AdvanceTax", Val(Me.txtAdvTaxPaid.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TDS", Val(Me.txtTDSPaid.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TCS", Val(Me.txtTCSPaid.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "SelfAssessmentTax", Val(Me.txtSATaxPaid.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "TotalTaxesPaid", Val(Me.txtTotalTaxesPaid.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteElementString(strXmlCreator & "BalTaxPayable", Val(Me.txtTaxPayable.Text))
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteStartElement(strXmlCreator & "Refund")
        exXMlWriter.WriteElementString(strXmlCreator & "RefundDue", Val(Me.txtRefund.Text))
        exXMlWriter.WriteStartElement(strXmlCreator & "BankAccountDtls")
        exXMlWriter.WriteStartElement(strXmlCreator & "PriBankDetails")
        ' The IFSC is upper-cased. Only the exact text "Current" gives CUR; every other account
        ' type, including blank, is written as SAV.
        exXMlWriter.WriteElementString(strXmlCreator & "IFSCCode", UCase(Me.txtIFSC.Text))
        exXMlWriter.WriteElementString(strXmlCreator & "BankName", Me.txtBankName.Text)
        exXMlWriter.WriteElementString(strXmlCreator & "BankAccountNo", Me.txtBankAcNumber.Text)
        If Me.cboAccType.Text = "Current" Then
            exXMlWriter.WriteElementString(strXmlCreator & "BankAccountType", "CUR")
        Else
            exXMlWriter.WriteElementString(strXmlCreator & "BankAccountType", "SAV")
        End If
        exXMlWriter.WriteEndElement()
        ' Each non-empty row of sprSchBA becomes an AddtnlBankDetails entry, using the same type
        ' rule as the primary account.
        For i = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            exXMlWriter.WriteStartElement(strXmlCreator & "AddtnlBankDetails")
            exXMlWriter.WriteElementString(strXmlCreator & "IFSCCode", UCase(sprSchBA_Sheet1.Cells(i, 0).Text))

            exXMlWriter.WriteElementString(strXmlCreator & "BankName", sprSchBA_Sheet1.Cells(i, 1).Text)
            exXMlWriter.WriteElementString(strXmlCreator & "BankAccountNo", sprSchBA_Sheet1.Cells(i, 2).Text)
            If sprSchBA_Sheet1.Cells(i, 3).Text = "Current" Then
                exXMlWriter.WriteElementString(strXmlCreator & "BankAccountType", "CUR")
            Else
                exXMlWriter.WriteElementString(strXmlCreator & "BankAccountType", "SAV")
            End If
            exXMlWriter.WriteEndElement()
        Next i
        ' The account count is read from txtNoofBankAcc, not counted from the rows written above.
        exXMlWriter.WriteElementString(strXmlCreator & "BankAccounts", Val(Me.txtNoofBankAcc.Text))
        ' The two end calls close BankAccountDtls and then Refund. AssetOutIndiaFlag is written
        ' next inside PartB_TTI.
        exXMlWriter.WriteEndElement()
        exXMlWriter.WriteEndElement()
        ' Only "Yes" gives YES; any other choice, or blank, gives NO.
        If Me.cboYNOutsideIndia.Text = "Yes" Then
            exXMlWriter.WriteElementString(strXmlCreator & "AssetOutIndiaFlag", "YES")
        Else
            exXMlWriter.WriteElementString(strXmlCreator & "AssetOutIndiaFlag", "NO")
        End If
        ' Closes PartB_TTI.
        exXMlWriter.WriteEndElement()
    End Sub

End Class
