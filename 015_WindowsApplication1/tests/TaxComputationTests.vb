Imports Xunit
Imports WindowsApplication1

''' <summary>
''' The slab, regime and surcharge rules of the tax engine (Module1), on the rate table that the
''' program writes into a new database (ClsCreateTable.TaxRateTable).
''' </summary>
Public Class TaxComputationTests

    Private Shared Function RateRow(ay As String) As DataRow
        TestDatabase.Open()
        If CInt(TestDatabase.Scalar("select count(*) from TaxRate")) = 0 Then ClsCreateTable.TaxRateTable()
        Return Connect.GetTable("select * from TaxRate where AY='" & ay & "'").Rows(0)
    End Function

    ' Old regime, AY 2024-25: 5% from 2.5 lakh, 20% from 5 lakh, 30% from 10 lakh; a senior
    ' citizen ("S") starts at 3 lakh, a very senior one ("V") at 5 lakh.
    <Theory>
    <InlineData("", 1200000, 172500)>
    <InlineData("S", 1200000, 170000)>
    <InlineData("V", 1200000, 160000)>
    <InlineData("", 400000, 7500)>
    <InlineData("", 250000, 0)>
    Public Sub OldRegimeSlabs(category As String, income As Double, tax As Double)
        Dim row As DataRow = RateRow("2024-25")
        BriteRexMain.strAY = "2024-25"
        BriteRexMain.blnNewTaxRegime = False
        Assert.Equal(tax, Module1.CalcIndividualTax("2024-25", "Resident", income, row, category, "Male"))
    End Sub

    ' New regime: the slabs of AY 2024-25, 2025-26 and 2026-27 (4/8/12/16/20/24 lakh at 5% steps).
    <Theory>
    <InlineData("2024-25", 1000000, 60000)>
    <InlineData("2025-26", 1300000, 100000)>
    <InlineData("2026-27", 1700000, 140000)>
    <InlineData("2026-27", 3000000, 480000)>
    Public Sub NewRegimeSlabs(ay As String, income As Double, tax As Double)
        Dim row As DataRow = RateRow(ay)
        BriteRexMain.strAY = ay
        BriteRexMain.blnNewTaxRegime = True
        Assert.Equal(tax, Module1.CalcIndividualTax(ay, "Resident", income, row, "", "Male"))
        BriteRexMain.blnNewTaxRegime = False
    End Sub

    ' Surcharge of an individual, AY 2025-26, old regime, no special-rate income: 10% above 50
    ' lakh, cut by marginal relief to what the income exceeds 50 lakh by, less the extra tax.
    <Theory>
    <InlineData(6000000, 1612500, 161250)>
    <InlineData(5010000, 1315500, 7000)>
    <InlineData(4900000, 1282500, 0)>
    Public Sub SurchargeWithMarginalRelief(income As Double, tax As Double, surcharge As Double)
        Dim row As DataRow = RateRow("2025-26")
        BriteRexMain.strAY = "2025-26"
        BriteRexMain.blnNewTaxRegime = False
        BriteRexMain.strAssesseeStatus = "Individual"
        BriteRexMain.strResStatus = "Resident"
        BriteRexMain.strGender = "Male"
        BriteRexMain.labSeniorCitizen = ""
        WindowsApplication1.My.MyProject.Forms.frmTaxDetail.SpecialRateTaxDetails = New clsSpecialRateTaxDetails()
        Assert.Equal(tax, Module1.CalcIndividualTax("2025-26", "Resident", income, row, "", "Male"))
        Assert.Equal(surcharge, Module1.CalcSC(tax, income, row))
    End Sub
End Class
