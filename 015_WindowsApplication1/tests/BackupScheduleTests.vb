Imports TaskScheduler
Imports Xunit
Imports WindowsApplication1

Public Class BackupScheduleTests

    <Fact>
    Public Sub OkSchedulesMySqlBackupAndLoadReadsTheTimeBack()
        Dim settingFile As String = Path.Combine(Application.StartupPath, "ApplicationSetting.xml")
        File.WriteAllText(settingFile, "<NewDataSet><ApplicationSetting><KeyName>DbType</KeyName><KeyValue>MySQL</KeyValue></ApplicationSetting></NewDataSet>")
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Path.GetTempPath(), "wa1_tasks_" & Guid.NewGuid().ToString("N")))
        TestDatabase.Open()
        Try
            BriteRexMain.dsApplicationSetting = New DataSet
            BriteRexMain.dsApplicationSetting.ReadXml(settingFile)
            Dim frm As New frmBackupMySql
            frm.mskTime.Text = "09:15"
            frm.cboAMPM.Text = "PM"
            TestDatabase.Click(frm.btnOK)

            Dim scheduler As New TaskSchedulerClass
            scheduler.Connect()
            Dim task As IRegisteredTask = scheduler.GetFolder("\").GetTask("BriteRexMySQLAutoBackup")
            Dim trigger As IDailyTrigger = task.Definition.Triggers.First()
            Assert.Equal(Format(Today, "yyyy-MM-dd") & "T21:15:00", trigger.StartBoundary)
            Dim action As IExecAction = task.Definition.Actions.First()
            Assert.EndsWith("\BriteRexMySQLBackup.exe", action.Path)
            Assert.Equal("BackUpFromIT", action.Arguments)

            Assert.Contains("<KeyValue>09:15 PM</KeyValue>", File.ReadAllText(settingFile))
            Dim reloaded As New frmBackupMySql
            reloaded.Show()
            Assert.Equal("09:15", reloaded.mskTime.Text)
            Assert.Equal("PM", reloaded.cboAMPM.Text)
            reloaded.Close()
        Finally
            File.Delete(settingFile)
        End Try
    End Sub
End Class
