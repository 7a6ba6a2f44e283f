' Tests the auto-backup scheduling of frmBackUp end to end. The constructor writes both settings
' files beside the program and points XDG_DATA_HOME at a folder for this test. Run calls a
' non-public handler while a timer closes the message box it shows. The test then reads the
' registered task back through the task scheduler interfaces and loads a second form to check that
' the saved time is restored. Dispose removes the files, the folder and any Xvfb it started.
Imports System.Reflection
Imports TaskScheduler
Imports Xunit

''' <summary>
''' The auto-backup schedule of frmBackUp: its OK button registers the daily task and saves the time in
''' ApplicationSetting.xml beside the program, and the next load reads that time back. The forms need a
''' display: an Xvfb of the test's own is started when none is set.
''' </summary>
Public Class ScheduleTests
    Implements IDisposable

    ''' <summary>
    ''' A new Guid gives each test instance its own folder, so parallel or repeated runs do not
    ''' share backup paths or data under XDG_DATA_HOME.
    ''' </summary>
    Private ReadOnly taskStore As String = Path.Combine(Path.GetTempPath(), "br005_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' These files sit beside the program itself, so they replace any real settings while the test
    ''' runs; Dispose deletes them.
    ''' </summary>
    Private ReadOnly settingFile As String = Path.Combine(Application.StartupPath, "ApplicationSetting.xml")
    Private ReadOnly backupSettingFile As String = Path.Combine(Application.StartupPath, "TaxPro IT 2015 Auto Backup.xml")
    Private xvfb As Process

    Public Sub New()
        If Environment.GetEnvironmentVariable("DISPLAY") = "" Then
            ' Display :95 is fixed. The 1500 ms pause gives the server time to accept connections
            ' before a form is created.
            xvfb = Process.Start(New ProcessStartInfo("Xvfb", ":95 -screen 0 1024x768x24 -nolisten tcp") With {.UseShellExecute = False})
            Threading.Thread.Sleep(1500)
            Environment.SetEnvironmentVariable("DISPLAY", ":95")
        End If
        ' Anything that stores data under XDG_DATA_HOME now lands in the test folder that Dispose
        ' deletes.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", taskStore)
        ' The settings declare DbType MySQL; the test later expects the task action to name the
        ' MySQL backup executable.
        File.WriteAllText(settingFile, "<NewDataSet><ApplicationSetting><KeyName>DbType</KeyName><KeyValue>MySQL</KeyValue></ApplicationSetting></NewDataSet>")
        File.WriteAllText(backupSettingFile, "<NewDataSet><BackUpPath><Path>" & taskStore & "</Path></BackUpPath></NewDataSet>")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(settingFile)
        File.Delete(backupSettingFile)
        If Directory.Exists(taskStore) Then Directory.Delete(taskStore, True)
        If xvfb IsNot Nothing Then xvfb.Kill()
    End Sub

    ''' <summary>
    ''' Designer controls are non-public properties of the form, so they are read by reflection. A
    ''' wrong name gives a null property and the call fails.
    ''' </summary>
    Private Shared Function Ctl(frm As Form, name As String) As Control
        Return GetType(frmBackUp).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm)
    End Function

    Private Shared Sub Run(frm As Form, handler As String)
        ' The handler ends with a message box: close it as soon as it shows.
        Dim closer As New Timer With {.Interval = 300}
        ' A Windows Forms timer ticks only while a message loop runs, and the modal message box
        ' runs one. Each tick closes every open form except the one under test.
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f IsNot frm Then f.Close()
                                    Next
                                End Sub
        closer.Start()
        ' The handler gets frm as its sender. The call blocks until the message box is closed, and
        ' then the timer is stopped.
        GetType(frmBackUp).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {frm, EventArgs.Empty})
        closer.Stop()
    End Sub

    <Fact>
    Public Sub OkRegistersDailyBackupTaskAndSavesTimeForNextLoad()
        Dim frm As New frmBackUp
        Ctl(frm, "mskTime").Text = "07:30"
        Ctl(frm, "cboAMPM").Text = "AM"
        Run(frm, "btnOK_Click")

        Dim scheduler As New TaskSchedulerClass
        scheduler.Connect()
        Dim task As IRegisteredTask = scheduler.GetFolder("\").GetTask("BriteRexAutoBackup")
        Dim trigger As IDailyTrigger = task.Definition.Triggers.First()
        ' The time of 07:30 AM entered on the form must come out as today's date with 07:30:00 in
        ' the trigger's start boundary.
        Assert.Equal(Format(Today, "yyyy-MM-dd") & "T07:30:00", trigger.StartBoundary)
        Assert.Equal(1S, trigger.DaysInterval)
        Dim action As IExecAction = task.Definition.Actions.First()
        Assert.EndsWith("BriteRexMySQLBackup.exe", action.Path)
        Assert.Equal("BackUpFromIT", action.Arguments)

        Dim reloaded As New frmBackUp
        ' A new form instance has only the saved settings to go on, so the restored time and AM/PM
        ' must come from the file written by btnOK_Click.
        Run(reloaded, "frmBackUp_Load")
        Assert.Equal("07:30", Ctl(reloaded, "mskTime").Text)
        Assert.Equal("AM", Ctl(reloaded, "cboAMPM").Text)
    End Sub
End Class
