' Stand-in for the licence web service that SceyeDBService.Service (001) calls by SOAP 1.1 from the
' settings dialog's "Update license". It refuses every GetLicence: an empty licence and the reason in
' strErrorMsg. Listens on 127.0.0.1, port from the first argument (default 8731), until killed.
Imports System.Net

Module LicenceService
    Sub Main(args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & If(args.Length > 0, args(0), "8731") & "/")
        listener.Start()
        Dim soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
        Do
            Dim ctx = listener.GetContext()
            Dim req = XDocument.Load(ctx.Request.InputStream).Root.Element(soap + "Body").Elements().First()
            Dim values = req.Elements().Select(Function(e) e.Value).ToArray()
            Console.WriteLine("licence: {0}({1})", req.Name.LocalName, String.Join(", ", values))
            Dim ns = req.Name.Namespace
            Dim answer As New XElement(soap + "Envelope", New XElement(soap + "Body", New XElement(ns + "GetLicenceResponse",
                New XElement(ns + "GetLicenceResult", ""), New XElement(ns + "strErrorMsg", "No licence for " & values(2) & " (question " & values(1) & ")"))))
            Dim bytes = Text.Encoding.UTF8.GetBytes(answer.ToString(SaveOptions.DisableFormatting))
            ctx.Response.ContentType = "text/xml; charset=utf-8"
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        Loop
    End Sub
End Module
