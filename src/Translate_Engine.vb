' Translates text through one of two web translation services. TRANSLATE_WITH_ENGINE reads the
' engine choice, the language pair and the key from USER_CONFIG. It maps each language to that
' service's code and awaits the matching request function. The classes below are the JSON shapes
' that the replies are read into. Both request functions catch every exception and return its
' message in place of a translation, so callers get a string either way.
Imports System.Net.Http
Imports System.Net.Http.Json
Imports System.Web
Imports System.Text.Json

Module Translate_Engine

    ''' <summary>
    ''' The services' addresses, kept here so that they can be pointed elsewhere.
    ''' </summary>
    Public DEEPL_API_URL As String = "https://api-free.deepl.com/v2/translate"
    Public GOOGLE_WEB_URL As String = "https://translate.googleapis.com/translate_a/single"

    ''' <summary>
    ''' Translates with the engine named in slot 16, from the language in slot 12 to the one in
    ''' slot 13, each turned into that engine's code. A slot 16 value naming no engine gives "".
    ''' </summary>
    Public Async Function TRANSLATE_WITH_ENGINE(INPUT_TEXT As String) As Task(Of String)
        ' Each request function takes the target before the source, so slot 13 is passed ahead of
        ' slot 12. This engine's request carries no key.
        If USER_CONFIG(16) = PUBLIC_API_ENGINE(1) Then
            Return Await Translate_Google_Web(INPUT_TEXT, GET_LANGUAGE_CODE_GOOGLE(USER_CONFIG(13)), GET_LANGUAGE_CODE_GOOGLE(USER_CONFIG(12)))
        End If
        If USER_CONFIG(16) = PUBLIC_API_ENGINE(2) Then
            ' Only this engine sends a key, which is taken from slot 18 and placed in the
            ' Authorization header.
            Return Await Translate_DeepL_API(INPUT_TEXT, GET_LANGUAGE_CODE_DEEPL(USER_CONFIG(13)), GET_LANGUAGE_CODE_DEEPL(USER_CONFIG(12)), USER_CONFIG(18))
        End If
        Return ""
    End Function

    ''' <summary>
    ''' ReadFromJsonAsync without options matches names case-insensitively, so lower-case JSON keys
    ''' such as translations and text fill these properties.
    ''' </summary>
    Public Class DeepLResponse
        Public Property Translations As List(Of Translation)

        Public Class Translation
            Public Property Detected_source_language As String
            Public Property Text As String
        End Class
    End Class

    Public Class GoogleRequest
        Public Property q As String
        Public Property source As String
        Public Property target As String
        Public Property format As String
        Public Property key As String
    End Class

    Public Class GoogleResponse
        Public Property data As DataType

        Public Class DataType
            Public Property Translations As List(Of Translation)

            Public Class Translation
                Public Property translatedText As String
            End Class
        End Class
    End Class

    ''' <summary>
    ''' The reply of the keyless request is read into this shape. Only sentences is used by the code
    ''' here; the other members merely receive the rest of the reply.
    ''' </summary>
    Public Class GoogleGetResponse
        Public Property sentences As List(Of Sentence)
        Public Property dict As List(Of DictType)
        Public Property src As String
        Public Property confidence As Single
        Public Property spell As SpellType
        Public Property ld_result As Ld_ResultType

        Public Class SpellType

        End Class
        Public Class Ld_ResultType
            Public Property srclangs As List(Of String)
            Public Property srclangs_confidences As List(Of Single)
            Public Property extended_srclangs As List(Of String)
        End Class

        Public Class Sentence
            Public Property trans As String
            Public Property orig As String
            Public Property backend As Integer
        End Class
        Public Class DictType
            Public Property pos As String
            Public Property terms As List(Of String)
            Public Property entry As List(Of Entry)
            Public Property base_form As String
            Public Property pos_enum As Integer
        End Class
        Public Class Entry
            Public Property word As String
            Public Property reverse_translation As List(Of String)
            Public Property score As Single
        End Class
    End Class


    Public Async Function Translate_DeepL_API(inputText As String, _
                                               targetLanguage As String, _
                                               sourceLanguage As String, _
                                               apiKey As String) As Task(Of String)
        Try
            Dim request As New HttpRequestMessage(HttpMethod.Post, DEEPL_API_URL)
            ' A source of AUTO leaves source_lang out of the form and so leaves the source to the
            ' service. For example, AUTO into DE sends only text and target_lang.
            If sourceLanguage <> "AUTO" Then
                request.Content = New FormUrlEncodedContent(New Dictionary(Of String, String) From {
                                                            {"text", inputText},
                                                            {"target_lang", targetLanguage},
                                                            {"source_lang", sourceLanguage}
                                                        })
            Else
                request.Content = New FormUrlEncodedContent(New Dictionary(Of String, String) From {
                                                            {"text", inputText},
                                                            {"target_lang", targetLanguage}
                                                        })
            End If

            ' The key is prefixed with the scheme word DeepL-Auth-Key, separated from it by one
            ' space.
            request.Headers.Add("Authorization", $"DeepL-Auth-Key {apiKey}")

            Using client As New HttpClient
                Using response As HttpResponseMessage = Await client.SendAsync(request)
                    ' A non-success status throws here, and the catch turns it into the returned
                    ' message.
                    response.EnsureSuccessStatusCode()

                    Dim translationResponse As DeepLResponse = Await response.Content.ReadFromJsonAsync(Of DeepLResponse)
                    ' Only the first translation is returned. An empty list makes First throw, and
                    ' a null reply fails on the member access, so both cases end as a returned
                    ' exception message.
                    Return translationResponse.Translations.First.Text
                End Using
            End Using
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function


    Public Async Function Translate_Google_Web(inputText As String, _
                                              targetLanguage As String, _
                                              sourceLanguage As String) As Task(Of String)
        Try

            Using client As New HttpClient
                ' The text is URL-encoded so that characters such as & or spaces stay inside the q
                ' parameter, while the language codes are inserted as given. Unlike the other
                ' request, the status is never checked, so an error reply goes straight to the
                ' JSON reader.
                Using response As HttpResponseMessage = Await client.GetAsync($"{GOOGLE_WEB_URL}?client=gtx&sl={sourceLanguage}&tl={targetLanguage}&dt=t&dj=1&q={HttpUtility.UrlEncode(inputText)}")

                    Dim translationResponse As GoogleGetResponse = Await response.Content.ReadFromJsonAsync(Of GoogleGetResponse)
                    ' The translated pieces are joined in reply order with nothing added between
                    ' them. For example, trans values "Hi. " and "Bye." give "Hi. Bye.". A missing
                    ' sentences list throws, and its message is returned instead.
                    Return String.Concat(translationResponse.sentences.Select(Function(a) a.trans))
                End Using
            End Using
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Public Async Function Translate_Google_API(inputText As String, _
                                                targetLanguage As String, _
                                                sourceLanguage As String, _
                                                apiKey As String) As Task(Of String)
        Try
            Return "Currently not Supported"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

End Module
