' Stand-in for the report web service (a renderer, not rebuilt). It answers the SOAP call
' RenderReport: the report is written as plain text, the template then each parameter with its
' value, and served over http under the URL that the call answers.
' Arguments: the address that PDFEngine4's API setting names, the templates folder, the output folder.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml.Linq

''' <summary>
''' Loops forever on one HttpListener bound to the scheme, host and port of the first argument: each
''' POST is read as a RenderReport call and answered with the URL or ERROR text that Render returns,
''' while any other method gets the output-folder file named by the request path's last segment, or
''' a 404 with an empty body.
''' </summary>
Module ReportService

    ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    ReadOnly Service As XNamespace = "http://tempuri.org/"

    Sub Main(Args As String())
        Dim Root As String = New Uri(Args(0)).GetLeftPart(UriPartial.Authority) & "/"
        Dim Templates As String = Args(1)
        Dim Output As String = Args(2)
        Directory.CreateDirectory(Output)
        Dim Listener As New HttpListener
        Listener.Prefixes.Add(Root)
        Listener.Start()
        Console.WriteLine("Listening on " & Root)
        Do
            Dim Context As HttpListenerContext = Listener.GetContext()
            Dim Answer As Byte()
            If Context.Request.HttpMethod = "POST" Then
                Dim Request As XElement = XDocument.Load(Context.Request.InputStream).Descendants(Service + "RenderReport").First()
                Dim ReportName As String = Request.Element(Service + "ReportName").Value
                Dim Result As String = Render(Request.Element(Service + "ReportTemplate").Value, ReportName,
                                              Request.Element(Service + "TypeArray").Elements().Select(Function(e) e.Value).ToArray(),
                                              Request.Element(Service + "ValueArray").Elements().Select(Function(e) e.Value).ToArray(),
                                              Templates, Output, Root)
                Console.WriteLine("RenderReport " & ReportName & " -> " & Result)
                Dim Envelope As New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName),
                                             New XElement(Soap + "Body", New XElement(Service + "RenderReportResponse", New XElement(Service + "RenderReportResult", Result))))
                Context.Response.ContentType = "text/xml; charset=utf-8"
                Answer = Encoding.UTF8.GetBytes(Envelope.ToString(SaveOptions.DisableFormatting))
            Else
                Dim Report As String = Path.Combine(Output, Path.GetFileName(Context.Request.Url.AbsolutePath))
                If File.Exists(Report) Then
                    Context.Response.ContentType = "text/plain; charset=utf-8"
                    Answer = File.ReadAllBytes(Report)
                Else
                    Context.Response.StatusCode = 404
                    Answer = New Byte() {}
                End If
            End If
            Context.Response.OutputStream.Write(Answer, 0, Answer.Length)
            Context.Response.Close()
        Loop
    End Sub

    Function Render(Template As String, ReportName As String, Names As String(), Values As String(), Templates As String, Output As String, Root As String) As String
        Dim TemplateName As String = Template.Split("\"c, "/"c).Last()
        Dim TemplateFile As String = Path.Combine(Templates, TemplateName)
        If Not File.Exists(TemplateFile) Then Return "ERROR: no template " & TemplateName
        If Names.Length = 0 OrElse Names.Length <> Values.Length Then Return "ERROR: the parameter names and values don't pair up"
        Dim Report As New StringBuilder
        Report.AppendLine("Template: " & Template)
        Report.Append(File.ReadAllText(TemplateFile))
        For i As Integer = 0 To Names.Length - 1
            Report.AppendLine(Names(i) & " = " & Values(i))
        Next
        Dim FileName As String = ReportName & ".txt"
        File.WriteAllText(Path.Combine(Output, FileName), Report.ToString())
        Return Root & "reports/" & FileName
    End Function

End Module
