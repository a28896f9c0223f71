' Stand-in for the ticket web service (SOAP 1.1, namespace http://tempuri.org/), which can't be
' had here. It answers GetTicketNames on http://localhost:8089/Service1.asmx (the first argument
' changes the port) from families.txt beside it: one family per line, in the form of the answer,
' "<barcode>=First_Last|First_Last|", with "$" in front of a family whose subscriptions were
' already printed. An unknown barcode is answered "0".
Imports System.IO
Imports System.Net
Imports System.Xml.Linq

Module Program
    ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    ReadOnly Tempuri As XNamespace = "http://tempuri.org/"

    Sub Main(args As String())
        Dim port As String = If(args.Length > 0, args(0), "8089")
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://localhost:" & port & "/Service1.asmx/")
        listener.Start()
        Console.WriteLine("ticket service stand-in on http://localhost:" & port & "/Service1.asmx")
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Dim request As XDocument = XDocument.Load(context.Request.InputStream)
                Dim barcode As String = request.Descendants(Tempuri + "barcode").First().Value
                Dim answer As String = Lookup(barcode)
                Dim envelope As New XDocument(
                    New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap),
                        New XElement(Soap + "Body",
                            New XElement(Tempuri + "GetTicketNamesResponse",
                                New XElement(Tempuri + "GetTicketNamesResult", answer)))))
                context.Response.ContentType = "text/xml; charset=utf-8"
                Using writer As New StreamWriter(context.Response.OutputStream)
                    envelope.Save(writer)
                End Using
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                context.Response.StatusCode = 500
                context.Response.Close()
            End Try
        Loop
    End Sub

    Function Lookup(barcode As String) As String
        Dim data As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "families.txt")
        For Each line As String In File.ReadAllLines(data)
            If line.TrimStart("$"c).StartsWith(barcode & "=") Then Return line
        Next
        Return "0"
    End Function
End Module
