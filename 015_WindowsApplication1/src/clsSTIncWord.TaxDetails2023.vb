Imports Syncfusion.DocIO.DLS

Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Tax computation of the Word statement for AY 2023-24 and 2024-25. The Word statement has
    ''' no layout of its own for these years; they print with the layout of the years from
    ''' 2025-26, which holds the same rules of the new regime.
    ''' </summary>
    Private Shared Sub STTaxDetails2023(ByRef ComputationTable As IWTable)
        STTaxDetailsFromAY2025(ComputationTable)
    End Sub
End Class
