' Enumerations that the forms use and no file declares. Their values follow the callers: the PAN status
' of frmBalanceSheet_PL_Load (0 individual/HUF, 1 company, 2 firm), the depreciation chart's column
' numbers given in the member names, and the trial balance columns that frmodbc fills and reads.

''' <summary>intPANStatusType as frmBalanceSheet_PL and frmodbc compare it.</summary>
Public Enum PanStatusType
    Individual = 0
    Company = 1
    Firm = 2
End Enum

''' <summary>intPANStatusType as the P&amp;L save of frmBalanceSheet_PL compares it.</summary>
Public Enum APpnlPANStatus
    Individual_HUF = 0
    Company = 1
    Partnership_Firm = 2
End Enum

Partial Public Class frmBalanceSheet_PL
    ''' <summary>Columns of sprDepChart_Sheet1 (0 block, 1 asset name).</summary>
    Private Enum DEP_Columns
        c2_Percentage = 2
        c3_OpeningWDV = 3
        c4_PurchaseValue = 4
        c5_AdditionAfterPurchase = 5
        c6_DepreciationIn_InFinancialYear = 6
        c7_DepreciationOpeningWDV = 7
        c8_TotalDepreciation = 8
        c9_LossOnTransferAsset = 9
        c10_UnadjustedWDV = 10
        c11_DeemedSTCG = 11
        c12_DeduceIncome = 12
        c13_Depriciation = 13
        c14_Deduct = 14
        c16_ProRata = 16
        c17_Plant_Machinery = 17
        c18_W_back = 18
        c19_Total = 19
        c20_BackDepreciation = 20
        c21_BalanceDepreciation = 21
        c22_PartA_PurchaseWDV = 22
        c23_ClosingDepreciation = 23
        c24_WrongDepriciation = 24
        c26_MAT_AS_115 = 26
    End Enum
End Class

Partial Public Class frmodbc
    ''' <summary>Columns of sprTB_Sheet1, the trial balance (5 is the balance sheet head it links to).</summary>
    Private Enum FpTB
        SrNo = 0
        ParentNode = 1
        Particulars = 2
        Debit = 3
        Credit = 4
        LinkToITR = 5
    End Enum
End Class
