Public Class ServiceTests
    Implements IDisposable

    Private ReadOnly dir As String = AppDomain.CurrentDomain.BaseDirectory
    Private ReadOnly address As String = XDocument.Load(Path.Combine(dir, "Servicephp.exe.config"))...<endpoint>.@address
    Private ReadOnly dataFile As String = Path.GetTempFileName()
    Private ReadOnly stub As Process

    ''' <summary>
    ''' Starts the stand-in at the configured address with a data file of its own.
    ''' </summary>
    Public Sub New()
        stub = Mono("KPWSDLService.exe", address, dataFile)
        stub.StandardOutput.ReadLine()
    End Sub

    Private Function Mono(ByVal exe As String, ParamArray args As String()) As Process
        ' Quoting each argument keeps empty ones: a, b, "", d, e become "a" "b" "" "d" "e".
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(dir, exe) & """ """ & String.Join(""" """, args) & """")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Return Process.Start(info)
    End Function

    <Fact>
    Public Sub ProgramSendsFiveTextsAndPrintsTheReply()
        Dim program As Process = Mono("Servicephp.exe", "a", "b", "", "d", "e")
        Dim output As String = program.StandardOutput.ReadToEnd()
        program.WaitForExit()
        Assert.Equal("Row 1 stored: a, b, , d, e", output.Trim())
        Assert.Equal({"a" & vbTab & "b" & vbTab & vbTab & "d" & vbTab & "e"}, File.ReadAllLines(dataFile))
    End Sub

    <Fact>
    Public Sub TypedCallReturnsAddDataResponse()
        Dim client As New ServiceReference1.KPWSDLFileClient(New ServiceModel.BasicHttpBinding(), New ServiceModel.EndpointAddress(address))
        Dim response As ServiceReference1.AddDataResponse = client.AddData(New ServiceReference1.AddDataRequest("v", "w", "x", "y", "z"))
        Assert.Equal("Row 1 stored: v, w, x, y, z", response.returnstr)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        stub.Kill()
        stub.WaitForExit()
        File.Delete(dataFile)
    End Sub

End Class
