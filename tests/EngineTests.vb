Imports dralavo
Imports Xunit

''' <summary>
''' The engine choice and the version check, as the main window uses them, against the stand-in
''' in stubs/ that each test starts on 127.0.0.1.
''' </summary>
Public Class EngineTests
    <Fact>
    Public Async Function GOOGLE_WEB_WITH_THE_DEFAULT_LANGUAGES_JOINS_EVERY_SENTENCE() As Task
        Using STUB As New TRANSLATE_STUB("", "")
            CoreTests.START_WITH_FRESH_CONFIG()
            ' The server's URL has no trailing slash, so the path is appended directly; it answers
            ' this path with one JSON entry per sentence.
            GOOGLE_WEB_URL = STUB.URL & "/translate_a/single"

            Dim RESULT = Await TRANSLATE_WITH_ENGINE("Hello world. How are you?")

            ' The server splits after ". " into "Hello world. " and "How are you?", marking each
            ' with the default codes auto and en; the kept trailing space gives the single space
            ' between them.
            Assert.Equal("[auto>en] Hello world. [auto>en] How are you?", RESULT)
        End Using
    End Function

    <Fact>
    Public Async Function DEEPL_SENDS_THE_CODES_OF_ITS_LIST_AND_NO_SOURCE_FOR_AUTO() As Task
        Using STUB As New TRANSLATE_STUB("", "")
            CoreTests.START_WITH_FRESH_CONFIG()
            DEEPL_API_URL = STUB.URL & "/v2/translate"
            USER_CONFIG(16) = "DeepL API"
            USER_CONFIG(18) = "a-key"
            USER_CONFIG(12) = "German [DE]"
            USER_CONFIG(13) = "English (American) [EN-US]"

            Assert.Equal("[DE>EN-US] Hallo Welt", Await TRANSLATE_WITH_ENGINE("Hallo Welt"))

            USER_CONFIG(12) = "Auto [AUTO]"
            ' The expected "[>EN-US]" means an empty or absent source_lang reached the server,
            ' whose mark joins the codes as text.
            Assert.Equal("[>EN-US] Hallo Welt", Await TRANSLATE_WITH_ENGINE("Hallo Welt"))
        End Using
    End Function

    <Fact>
    Public Async Function DEEPL_WITHOUT_A_KEY_RETURNS_THE_ERROR_MESSAGE() As Task
        Using STUB As New TRANSLATE_STUB("", "")
            CoreTests.START_WITH_FRESH_CONFIG()
            DEEPL_API_URL = STUB.URL & "/v2/translate"
            USER_CONFIG(16) = "DeepL API"
            USER_CONFIG(13) = "German [DE]"

            ' A fresh config sets no key, so the server answers 403 to a missing or empty
            ' DeepL-Auth-Key header.
            Dim RESULT = Await TRANSLATE_WITH_ENGINE("Hello")

            Assert.Contains("403", RESULT)
            Assert.DoesNotContain("Hello", RESULT)
        End Using
    End Function

    <Fact>
    Public Async Function VERSION_CHECK_FILLS_BOTH_GLOBALS_AND_LEAVES_THEM_EMPTY_WITH_NO_ANSWER() As Task
        ' This server is not in a Using block because it is closed midway; it answers version.txt
        ' with these two values on two lines.
        Dim STUB As New TRANSLATE_STUB("2.1.0.0", "https://valnetix.com/download")
        PUBLIC_WEBPAGE_FALLBACK = STUB.URL

        Await GET_VERSION_ONLINE()
        Assert.Equal("2.1.0.0", PUBLIC_VERSION_ONLINE)
        Assert.Equal("https://valnetix.com/download", PUBLIC_WEBPAGE_URL)

        ' Disposing closes the listener, so the second check gets no answer and both globals are
        ' expected to be back at empty.
        STUB.Dispose()
        Await GET_VERSION_ONLINE()
        Assert.Equal("", PUBLIC_VERSION_ONLINE)
        Assert.Equal("", PUBLIC_WEBPAGE_URL)
    End Function
End Class
