' Stand-in for the PHP SOAP server of the KPWSDLFile service, which can't be had here.
' Run: mono KPWSDLService.exe <address, as in Servicephp.exe.config> <data file>
' For each POST it takes the SOAP 1.1 body elements bsmystr1 to bsmystr5, appends them as one
' tab-separated row to the data file, and answers AddData with returnstr naming that row.
Module KPWSDLService

    Sub Main(ByVal args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add(args(0))
        listener.Start()
        Console.WriteLine("Listening on " & args(0))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            If context.Request.HttpMethod = "POST" Then
                Dim request As XDocument = XDocument.Load(context.Request.InputStream)
                Dim texts(4) As String
                For i As Integer = 0 To 4
                    texts(i) = request.Descendants("bsmystr" & (i + 1)).First().Value
                Next
                File.AppendAllText(args(1), String.Join(vbTab, texts) & vbLf)
                Dim row As Integer = File.ReadAllLines(args(1)).Length
                Dim reply As XElement =
                    <s:Envelope xmlns:s="http://schemas.xmlsoap.org/soap/envelope/">
                        <s:Body>
                            <returnstr><%= "Row " & row & " stored: " & String.Join(", ", texts) %></returnstr>
                        </s:Body>
                    </s:Envelope>
                Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(reply.ToString())
                context.Response.ContentType = "text/xml; charset=utf-8"
                context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            End If
            context.Response.Close()
        Loop
    End Sub

End Module
