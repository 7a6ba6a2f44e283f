' Saves one return to a MySQL database, choosing a set of save routines by the assessment year
' held in strAY. In each year the general-information save runs first and returns a number, which
' every later save for that return receives. For 2019-20 and 2020-21, the ITR form number then
' decides whether balance sheet and profit and loss data are also saved.
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveMysqlData

    ''' <summary>
    ''' Public field holding the number from the most recent general-information save; if strAY
    ''' matches no branch, it keeps its earlier value.
    ''' </summary>
    Public lnAssNo As Long

    Public Sub SaveToDataBase(ByVal ITRName As String)
        ' The year is matched as an exact string, so any other value falls through every branch
        ' and nothing is saved.
        If strAY = "2018-19" Then
            ' This save must come first, because the later calls need the number it returns.
            lnAssNo = SaveGeneralInfo(ITRName)

            SaveSalary(ITRName, lnAssNo)
            SaveHouseProperty(ITRName, lnAssNo)
            SaveOS(ITRName, lnAssNo)
            SaveCG(ITRName, lnAssNo)
            SaveBP(ITRName, lnAssNo)
            SaveDeductionVIA(ITRName, lnAssNo)
            SaveTDS_TCS(ITRName, lnAssNo)
            SaveAdv_SATaxDetails(ITRName, lnAssNo)
            SaveInterest(ITRName, lnAssNo)
            SaveIncomeHead(ITRName, lnAssNo)

        ElseIf strAY = "2019-20" Then
            lnAssNo = SaveGeneralInfo2019(ITRName)

            SaveSalary2019(ITRName, lnAssNo)
            SaveHouseProperty2019(ITRName, lnAssNo)
            SaveOS2019(ITRName, lnAssNo)
            SaveCG2019(ITRName, lnAssNo)
            SaveBP2019(ITRName, lnAssNo)
            SaveDeductionVIA2019(ITRName, lnAssNo)
            SaveTDS_TCS2019(ITRName, lnAssNo)
            SaveAdv_SATaxDetails2019(ITRName, lnAssNo)
            SaveInterest2019(ITRName, lnAssNo)
            SaveIncomeHead2019(ITRName, lnAssNo)

            ' Only forms "3", "5" and "6" save a balance sheet and profit and loss; any other form
            ' name skips this step.
            Select Case ITRName
                Case "3"
                    SaveBSIndOrHUF19(lnAssNo)
                    SavePLIndOrHUF19(lnAssNo)
                Case "6"
                    SaveBSCompany19(lnAssNo)
                    SavePLCompany19(lnAssNo)
                Case "5"
                    SaveBSFirm19(lnAssNo)
                    SavePLFirm19(lnAssNo)

            End Select

        ElseIf strAY = "2020-21" Then
            lnAssNo = SaveGeneralInfo2020(ITRName)

            SaveSalary2020(ITRName, lnAssNo)
            SaveHouseProperty2020(ITRName, lnAssNo)
            SaveOS2020(ITRName, lnAssNo)
            SaveBP2020(ITRName, lnAssNo)
            SaveDeductionVIA2020(ITRName, lnAssNo)
            SaveTDS_TCS2020(ITRName, lnAssNo)
            SaveAdv_SATaxDetails2020(ITRName, lnAssNo)

            SaveInterest2020(ITRName, lnAssNo)
            SaveIncomeHead2020(ITRName, lnAssNo)

            ' The 2020-21 branch calls the same balance sheet and profit and loss routines as the
            ' 2019-20 branch.
            Select Case ITRName
                Case "3"
                    SaveBSIndOrHUF19(lnAssNo)
                    SavePLIndOrHUF19(lnAssNo)
                Case "6"
                    SaveBSCompany19(lnAssNo)
                    SavePLCompany19(lnAssNo)
                Case "5"
                    SaveBSFirm19(lnAssNo)
                    SavePLFirm19(lnAssNo)

            End Select

        End If
    End Sub

End Class
