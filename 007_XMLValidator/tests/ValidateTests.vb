' Tests frmERValidator's Validate button against a two-element schema written for each test.
' Validate fills the three path boxes and invokes the click handler by reflection. While the
' handler runs, a timer records and closes every message box it opens. One test expects a single
' caption-only message and an empty log. The other checks that errors with their line numbers
' appear in txtErrorDetails when no log path is given, and that the same lines are written quoted
' to the log file when one is.
Imports System.Reflection
Imports Xunit

''' <summary>
''' The validation job of frmERValidator: its Validate button reads the input file against the schema and
''' shows the errors on screen, or writes them to the error log file. The form needs a display: an Xvfb of
''' the test's own is started when none is set; it ends when the test process, and with it its input, closes.
''' </summary>
Public Class ValidateTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh folder per instance keeps the schema, input and log of one test from reaching
    ''' another; Dispose deletes it.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "xv007_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly schema As String = Path.Combine(dir, "ret.xsd")
    Private Shared xvfb As Process

    Shared Sub New()
        If Environment.GetEnvironmentVariable("DISPLAY") = "" Then
            ' Xvfb -displayfd 1 writes the display number it chose to standard output, which
            ' becomes DISPLAY. The shell then waits on read x, and when the test process ends and
            ' standard input closes, kill $! stops Xvfb.
            xvfb = Process.Start(New ProcessStartInfo("sh", "-c ""Xvfb -displayfd 1 -screen 0 1024x768x24 -nolisten tcp & read x; kill $!""") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardInput = True})
            Environment.SetEnvironmentVariable("DISPLAY", ":" & xvfb.StandardOutput.ReadLine().Trim())
        End If
    End Sub

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' A Return must hold PAN, a string, followed by Income, a decimal, with no other elements.
        File.WriteAllText(schema, "<xs:schema xmlns:xs=""http://www.w3.org/2001/XMLSchema""><xs:element name=""Return""><xs:complexType><xs:sequence>" &
                          "<xs:element name=""PAN"" type=""xs:string""/><xs:element name=""Income"" type=""xs:decimal""/></xs:sequence></xs:complexType></xs:element></xs:schema>")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>Fills the form's boxes, clicks Validate and returns the captions of the message boxes it showed.</summary>
    Private Function Validate(frm As frmERValidator, xml As String, logFile As String) As List(Of String)
        Dim input As String = Path.Combine(dir, "return.xml")
        File.WriteAllText(input, xml)
        Ctl(frm, "txtSchema").Text = schema
        Ctl(frm, "txtInputFile").Text = input
        Ctl(frm, "txtErrorLogFile").Text = logFile
        Dim captions As New List(Of String)
        ' Every 300 ms while the handler blocks in a modal box, the caption of each other open
        ' form is recorded and the form is closed.
        Dim closer As New Timer With {.Interval = 300}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        ' The caption is recorded before Close so that the list
                                        ' reflects every box shown, in order.
                                        If f IsNot frm Then captions.Add(f.Text) : f.Close()
                                    Next
                                End Sub
        closer.Start()
        GetType(frmERValidator).GetMethod("butValidate_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {frm, EventArgs.Empty})
        closer.Stop()
        Return captions
    End Function

    Private Shared Function Ctl(frm As Form, name As String) As Control
        Return GetType(frmERValidator).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm)
    End Function

    <Fact>
    Public Sub ValidFileGivesNoErrors()
        Dim frm As New frmERValidator()
        Dim logFile As String = Path.Combine(dir, "Validation Error.txt")
        Dim captions = Validate(frm, "<Return><PAN>ABCDE1234F</PAN><Income>500000</Income></Return>", logFile)

        ' A valid file must produce exactly one message box whose caption does not mention errors,
        ' and the log file must exist but be empty.
        Assert.Single(captions)
        Assert.DoesNotContain("Error", captions(0))
        Assert.Equal("", File.ReadAllText(logFile))
    End Sub

    <Fact>
    Public Sub InvalidFileReportsEachErrorOnScreenAndInTheLog()
        Dim bad As String = "<Return>" & vbLf & "<PAN>ABCDE1234F</PAN>" & vbLf & "<Income>five</Income>" & vbLf & "<Extra/>" & vbLf & "</Return>"
        Dim frm As New frmERValidator()
        ' With an empty log path the errors are written to txtErrorDetails, one per line.
        Validate(frm, bad, "")
        Dim shown As String() = Ctl(frm, "txtErrorDetails").Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, shown.Length)
        Assert.StartsWith("Error: Line No: 3 ", shown(0))
        Assert.Contains("'Income'", shown(0))
        Assert.StartsWith("Error: Line No: 4 ", shown(1))
        Assert.Contains("'Extra'", shown(1))

        Dim logFile As String = Path.Combine(dir, "Validation Error.txt")
        Validate(New frmERValidator(), bad, logFile)
        Dim logged As String() = File.ReadAllLines(logFile)
        ' The log must hold the same lines as the screen, each wrapped in double quotes.
        Assert.Equal(shown.Select(Function(s) """" & s & """"), logged)
    End Sub

End Class
