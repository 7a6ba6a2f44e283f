' Declares the instance state of a Windows Forms form: text values, True/False flags, counters and
' Double amounts that every method of the class can share for as long as the form exists.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports WAProAPI.Controls
Imports System.Math
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region " Variables "

    Private btn As Button
    ''' <summary>
    ''' Class-level Dim fields are private, like btn, and start as Nothing, False or zero until some
    ''' code assigns them.
    ''' </summary>
    Dim strDate As String
    Dim OtherInfo As String
    Dim OtherNature As String
    Dim AuditSection As String
    Dim BussDeatails As String
    Dim NameofBusiness As String
    Dim NatureOfBusiness As String
    Dim BookOfAccount As String
    Dim blnCommanAddLess As Boolean
    Dim dblAddAmt As Double
    Dim dblLessAmt As Double
    Dim blnNext As Boolean
    Dim blnBack As Boolean
    Dim blnCntrl As Boolean
    Dim blnLoadFromSave As Boolean
    Dim NetProfitLoss As Double
    Dim BookProfit As Double
    Dim dblMultiBusinessFirmIncome As Double
    Dim blnOtherSpecify As Boolean
    Dim BussSrNo As Integer
    Dim intPartnerID As Integer
    ''' <summary>
    ''' This is declared as an Integer despite its prefix, so it holds a number starting at 0 rather
    ''' than a Boolean flag.
    ''' </summary>
    Dim bln44AESaved As Integer
    Dim intBookChk As Integer
    Dim blnRecalculate As Boolean
    Dim intBtnLocation As Integer
    Dim blnRecalBookProfit As Boolean

    Dim blnDeleteRow As Boolean

#End Region

End Class
