Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveData
    ''' <summary>
    ''' Set by the general info save on each call and passed to every other save in that call. It
    ''' keeps its previous value when strAY matches none of the years.
    ''' </summary>
    Public lnAssNo As Long

    ''' <summary>
    ''' Each branch must call its general info save first, because that call returns the assessment
    ''' number that every later schedule save receives. An strAY other than the three listed years
    ''' saves nothing.
    ''' </summary>
    Public Sub SaveToDataBase(ByVal ITRName As String)

        'ITR Selection

        If strAY = "2018-19" Then

            'SAVE DATA of Schedule GI

            lnAssNo = SaveGeneralInfo(ITRName)

            'SAVE DATA of Schedule S

            SaveSalary(ITRName, lnAssNo)

            'SAVE DATA of Schedule HP
            SaveHouseProperty(ITRName, lnAssNo)

            'SAVE DATA of Schedule OS

            SaveOS(ITRName, lnAssNo)

            'SAVE DATA of Schedule CG

            SaveCG(ITRName, lnAssNo)

            'SAVE DATA of Schedule BP

            SaveBP(ITRName, lnAssNo)

            'SAVE DATA of Schedule VIA

            SaveDeductionVIA(ITRName, lnAssNo)

            'SAVE DATA of Schedule TDS/TCS

            SaveTDS_TCS(ITRName, lnAssNo)

            'SAVE DATA of Advance/Self Assessment Tax

            SaveAdv_SATaxDetails(ITRName, lnAssNo)

            'SAVE DATA of Schedule 234C

            SaveInterest(ITRName, lnAssNo)

            'SAVE DATA of Schedule CFL

            SaveIncomeHead(ITRName, lnAssNo)


        ElseIf strAY = "2019-20" Then

            'SAVE DATA of Schedule GI

            lnAssNo = SaveGeneralInfo2019(ITRName)

            'SAVE DATA of Schedule S

            SaveSalary2019(ITRName, lnAssNo)

            'SAVE DATA of Schedule HP
            SaveHouseProperty2019(ITRName, lnAssNo)

            'SAVE DATA of Schedule OS

            SaveOS2019(ITRName, lnAssNo)

            'SAVE DATA of Schedule CG

            SaveCG2019(ITRName, lnAssNo)

            'SAVE DATA of Schedule BP

            SaveBP2019(ITRName, lnAssNo)

            'SAVE DATA of Schedule VIA

            SaveDeductionVIA2019(ITRName, lnAssNo)

            'SAVE DATA of Schedule TDS/TCS

            SaveTDS_TCS2019(ITRName, lnAssNo)

            'SAVE DATA of Advance/Self Assessment Tax

            SaveAdv_SATaxDetails2019(ITRName, lnAssNo)

            'SAVE DATA of Schedule 234C

            SaveInterest2019(ITRName, lnAssNo)

            'SAVE DATA of Schedule CFL

            SaveIncomeHead2019(ITRName, lnAssNo)

            ' Save BS In case of Indirect or HUF
            ' Save BS In case of Company
            ' Save BS In case of FIRM/AOP/BOI
            Select Case ITRName

                ' ITRName is compared as text, so it must be passed exactly as "3", "5" or "6".
                ' Any other form saves no balance sheet or profit and loss account.
                Case "3"

                    ' These saves take only the assessment number, so they depend on the general
                    ' info save having run above.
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

            'SAVE DATA of Schedule GI

            lnAssNo = SaveGeneralInfo2020(ITRName)

            'SAVE DATA of Schedule S

            SaveSalary2020(ITRName, lnAssNo)

            'SAVE DATA of Schedule HP
            SaveHouseProperty2020(ITRName, lnAssNo)

            'SAVE DATA of Schedule OS

            SaveOS2020(ITRName, lnAssNo)

            'SAVE DATA of Schedule BP

            SaveBP2020(ITRName, lnAssNo)

            'SAVE DATA of Schedule VIA

            SaveDeductionVIA2020(ITRName, lnAssNo)

            'SAVE DATA of Schedule TDS/TCS

            SaveTDS_TCS2020(ITRName, lnAssNo)

            'SAVE DATA of Advance/Self Assessment Tax

            SaveAdv_SATaxDetails2020(ITRName, lnAssNo)

            'SAVE DATA of Schedule 234C

            SaveInterest2020(ITRName, lnAssNo)

            'SAVE DATA of Schedule CFL

            SaveIncomeHead2020(ITRName, lnAssNo)

            ' Save BS In case of Indirect or HUF
            ' Save BS In case of Company
            ' Save BS In case of FIRM/AOP/BOI
            Select Case ITRName

                ' The same text match applies here. Forms other than 3, 5 or 6 save no balance
                ' sheet or profit and loss account.
                Case "3"

                    SaveBSIndOrHUF20(lnAssNo)
                    SavePLIndOrHUF20(lnAssNo)

                Case "6"

                    SaveBSCompany20(lnAssNo)
                    SavePLCompany20(lnAssNo)

                Case "5"

                    SaveBSFirm20(lnAssNo)
                    SavePLFirm20(lnAssNo)

            End Select


        End If

    End Sub

End Class
