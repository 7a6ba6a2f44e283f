' Tests that the ITR-2 form for assessment year 2019-20 saves a return and fills it back from the
' saved copy when it is opened again. ConnStr, TestAssessee, ConnectAssessee, Run and Ctl come
' from ITR1JobTests. The test seeds the SharedFolder option and one other-income row, loads the
' form, saves it, then loads a second instance. The cleanup runs whatever the outcome. The
' Collection attribute keeps this test from running alongside other tests that change the same
' assessee's rows.
Imports MySql.Data.MySqlClient
Imports Xunit
Imports NorraVio.Tests.ITR1JobTests

''' <summary>
''' The ITR-2 form of AY 2019-20 (frmITR2_19) on the assessee of ITR1JobTests, run through its own routines.
''' </summary>
<Collection("Assessee 900101")>
Public Class ITR2JobTests

    <Fact>
    Public Sub SaveAndReload_KeepsTheReturnFilledFromComputation()
        ' The shared folder is a temporary directory, so the saved return stays out of any real
        ' data folder and is deleted in the Finally block.
        Dim strShared As String = Path.Combine(Path.GetTempPath(), "NorraVioShared2")
        Directory.CreateDirectory(strShared)
        ConnectAssessee()
        Using cn As New MySqlConnection(ConnStr)
            cn.Open()
            ' SharedFolder points the form at the temporary directory, and the 12000 dividend row
            ' gives the computation a figure that must reach txtDividendsIncome. Both are deleted
            ' first so a repeated run does not add duplicate rows.
            Using cmd As New MySqlCommand("DELETE FROM ITOptions WHERE KeyName='SharedFolder'; INSERT INTO ITOptions (KeyName, KeyValue) VALUES ('SharedFolder', @path); " &
                "DELETE FROM OthIncome WHERE AssesseeNo=@no; INSERT INTO OthIncome (AssesseeNo, AY, MinorNo, strOthIncomeSource, OthIncome, OthIncExpenses, OthIncTaxable) VALUES (@no, '2019-20', 0, 'Other Dividend', 12000, 0, 12000);", cn)
                cmd.Parameters.AddWithValue("@path", strShared)
                cmd.Parameters.AddWithValue("@no", TestAssessee)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Try
            Dim frm As New NorraVio.frmITR2_19()
            Run(frm, "frmITR2_Load", frm, EventArgs.Empty)
            ' Nothing has been saved yet at this point, so the form must fall back to the
            ' computation.
            Assert.Equal("Filled from Computation", Ctl(frm, "lblFillFrom").Text)
            Assert.Equal("AQRPR4321M", Ctl(frm, "txtPAN").Text)
            Assert.Equal("Nagpur", Ctl(frm, "txtCity").Text)
            Assert.Equal("12000", Ctl(frm, "txtDividendsIncome").Text)
            ' The mobile number exists only on the form and not in the database, so finding it
            ' after the reload shows it came from the saved return.
            Ctl(frm, "txtMobileNo1").Text = "9811111111"
            Run(frm, "PicSave_Click", frm, EventArgs.Empty)
            Assert.Equal("Form Saved", Ctl(frm, "lblFillFrom").Text)

            Dim frmAgain As New NorraVio.frmITR2_19()
            Run(frmAgain, "frmITR2_Load", frmAgain, EventArgs.Empty)
            Assert.Equal("Filled from Saved Data", Ctl(frmAgain, "lblFillFrom").Text)
            Assert.Equal("AQRPR4321M", Ctl(frmAgain, "txtPAN").Text)
            Assert.Equal("9811111111", Ctl(frmAgain, "txtMobileNo1").Text)
            Assert.Equal("12000", Ctl(frmAgain, "txtDividendsIncome").Text)
        Finally
            ' This cleanup mirrors the seeding and runs even when an assertion fails. Without it,
            ' the option row and the dividend row would change later tests on the same assessee.
            Using cn As New MySqlConnection(ConnStr)
                cn.Open()
                Using cmd As New MySqlCommand("DELETE FROM ITOptions WHERE KeyName='SharedFolder'; DELETE FROM OthIncome WHERE AssesseeNo=@no", cn)
                    cmd.Parameters.AddWithValue("@no", TestAssessee)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Directory.Delete(strShared, True)
        End Try
    End Sub
End Class
