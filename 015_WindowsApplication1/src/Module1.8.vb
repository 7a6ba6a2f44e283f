' Computes a firm's surcharge on incomes above 10,000,000, capping it at 70% of the excess within
' a band, and records the rate text, the uncapped amount and whether the cap applied in shared
' state and on frmTaxDetail.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports BriteRex.API21.BriteRexAPI.Functions
Imports BriteRex.API21.BriteRexAPI.ITR2
Imports BriteRex.API21.BriteRexAPI
Imports WindowsApplication1.Enums
Imports WindowsApplication1.APICall
Imports WindowsApplication1.ClassTDSTcsAPI
Imports StructuredhSal24Q

Partial Module Module1

    Private Function FirmScCalculation(ByVal dblTaxAfterRebate As Double, ByVal dblRetIncome As Double, ByRef TaxSlabAndRate As DataRow) As Double
        Dim a As Double
        ' Example: with income 10,100,000 and tax 3,000,000, the 12% rate gives 360,000, but the
        ' cap (100,000 × 0.7 = 70,000) is lower, so 70,000 is returned.
        If dblRetIncome >= 10000010 And dblRetIncome <= 10542160 Then
            ' strAY is compared as text, so the rate switch relies on its values sharing one
            ' format.
            If strAY >= "2019-20" Then
                a = dblTaxAfterRebate * 0.12
                strSCRate = "12%"
            Else
                a = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab2Rate")) / 100)
                strSCRate = CStr(TaxSlabAndRate("SurchargeSlab2Rate") + "%")
            End If
            dblTempTotalSurCharge = a
            Dim b As Double = (dblRetIncome - 10000000) * 0.7
            If b < a Then
                a = b
                frmTaxDetail.picSurcharge.Visible = True
                blnMarginalReliefOnSurcharge = True
            End If
        ElseIf dblRetIncome > 10000000 Then
            If strAY >= "2019-20" Then
                a = dblTaxAfterRebate * 0.12
                strSCRate = "12%"
            Else
                a = dblTaxAfterRebate * (Val(TaxSlabAndRate("SurchargeSlab2Rate")) / 100)
                strSCRate = CStr(TaxSlabAndRate("SurchargeSlab2Rate") + "%")
            End If
            dblTempTotalSurCharge = a
        Else
            ' Incomes of 10,000,000 or less carry no surcharge and an empty rate text.
            a = 0
            strSCRate = ""
        End If
        Return a
    End Function

End Module
