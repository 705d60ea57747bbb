' STAND-IN, for tests only: takes the place of the DeepL API, the Google WEB translator and the
' homepage's version.txt, which cannot be reached here. An HttpListener on 127.0.0.1 at a free
' port. It translates nothing: each answer is computed from the request, every sentence marked
' with the source and target codes it got ("[DE>EN-US] Hallo"; "[>EN-US] Hallo" with no source).
Imports System.Net
Imports System.Text.Json
Imports System.Text.RegularExpressions
Imports System.Web

Public Class TRANSLATE_STUB
    Implements IDisposable

    ''' <summary>
    ''' The stand-in's address, such as http://127.0.0.1:40123, with no "/" at the end.
    ''' </summary>
    Public ReadOnly URL As String
    Private ReadOnly LISTENER As New HttpListener
    Private ReadOnly VERSION_TEXT As String

    ''' <summary>
    ''' Starts serving at once. GET /version.txt answers VERSION and PAGE on two lines.
    ''' </summary>
    Public Sub New(VERSION As String, PAGE As String)
        Dim PROBE As New Sockets.TcpListener(IPAddress.Loopback, 0)
        PROBE.Start()
        URL = "http://127.0.0.1:" & CType(PROBE.LocalEndpoint, IPEndPoint).Port
        PROBE.Stop()
        VERSION_TEXT = VERSION & vbCrLf & PAGE
        LISTENER.Prefixes.Add(URL & "/")
        LISTENER.Start()
        Task.Run(AddressOf SERVE)
    End Sub

    Private Async Function SERVE() As Task
        While LISTENER.IsListening
            Dim CONTEXT As HttpListenerContext
            Try
                CONTEXT = Await LISTENER.GetContextAsync()
            Catch EX As Exception
                Return
            End Try
            ANSWER(CONTEXT)
        End While
    End Function

    Private Sub ANSWER(CONTEXT As HttpListenerContext)
        Dim REQUEST = CONTEXT.Request
        Dim STATUS = 200
        Dim BODY = ""
        Select Case REQUEST.HttpMethod & " " & REQUEST.Url.AbsolutePath
            Case "GET /version.txt"
                BODY = VERSION_TEXT
            Case "GET /translate_a/single"
                ' Google answers one entry a sentence, each keeping the spaces after it.
                Dim QUERY = REQUEST.QueryString
                Dim SENTENCES = Regex.Split(QUERY("q"), "(?<=[.!?]\s+)").Where(Function(S) S <> "")
                BODY = JsonSerializer.Serialize(New With {
                    .sentences = SENTENCES.Select(Function(S) New With {.trans = MARK(S, QUERY("sl"), QUERY("tl")), .orig = S}),
                    .src = QUERY("sl")})
            Case "POST /v2/translate"
                Dim AUTH = REQUEST.Headers("Authorization")
                If AUTH Is Nothing OrElse Not AUTH.StartsWith("DeepL-Auth-Key ") OrElse AUTH.Length = "DeepL-Auth-Key ".Length Then
                    STATUS = 403
                Else
                    Dim FORM = HttpUtility.ParseQueryString(New IO.StreamReader(REQUEST.InputStream).ReadToEnd())
                    BODY = JsonSerializer.Serialize(New With {
                        .translations = {New With {.detected_source_language = FORM("source_lang"), .text = MARK(FORM("text"), FORM("source_lang"), FORM("target_lang"))}}})
                End If
            Case Else
                STATUS = 404
        End Select
        Dim BYTES = Text.Encoding.UTF8.GetBytes(BODY)
        CONTEXT.Response.StatusCode = STATUS
        CONTEXT.Response.ContentType = If(BODY.StartsWith("{"), "application/json; charset=utf-8", "text/plain; charset=utf-8")
        CONTEXT.Response.OutputStream.Write(BYTES, 0, BYTES.Length)
        CONTEXT.Response.Close()
    End Sub

    Private Shared Function MARK(SENTENCE As String, SOURCE As String, TARGET As String) As String
        Return "[" & SOURCE & ">" & TARGET & "] " & SENTENCE
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        LISTENER.Close()
    End Sub
End Class
