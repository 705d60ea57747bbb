' Holds the program's shared state as module-level fields, along with the routines that set it up
' and persist it. INIT_STAGE picks a per-user settings folder and file, creates the folder, fills
' the engine and language tables, and loads defaults into USER_CONFIG. READ_CONFIG then replaces
' USER_CONFIG with the semicolon-separated fields of that file, and WRITE_CONFIG writes them back.
' Both rely on the file path that only INIT_STAGE sets, so INIT_STAGE must run first; run after
' READ_CONFIG, it would overwrite indices 0 to 18 with defaults. The two lookup functions turn a
' display label into an engine code, GET_VERSION_ONLINE fetches version data over HTTP, and file
' and folder failures are reported through MSG_ERROR instead of being thrown.
Imports System.IO
Imports System.Text


Module CORE
    ''' <summary>
    ''' USER_CONFIG has 101 string slots, indices 0 to 100, which is the same range WRITE_CONFIG
    ''' saves. INIT_STAGE fills only 0 to 18, so the rest stay Nothing until READ_CONFIG replaces
    ''' the whole array with what it reads from disk.
    ''' </summary>
    Public USER_CONFIG(100) As String
    Public PUBLIC_CONFIG_PATH As String
    Public PUBLIC_CONFIG_FILE As String
    Public PUBLIC_REFRESH_MAINWINDOW As Boolean
    Public PUBLIC_SELECT_COLOR As String
    ''' <summary>
    ''' Declared without a type, these fields are Object. Engine names sit at indices 1 and 2, and
    ''' index 0 is left unused.
    ''' </summary>
    Public PUBLIC_API_ENGINE(2)
    ''' <summary>
    ''' Each language table has rows 0 to 200 and columns 0 to 2. Column 1 holds the label shown to
    ''' the user and column 2 the engine code, while row 0 and column 0 stay empty, so rows up to
    ''' 200 fit before the bounds must grow.
    ''' </summary>
    Public PUBLIC_LANGUAGE_LIST_GOOGLE(200, 2)
    ''' <summary>
    ''' Number of the last filled Google row. The lookup loop stops here, so it has to be raised
    ''' with every row added.
    ''' </summary>
    Public PUBLIC_LANGUAGE_LIST_GOOGLE_MAX
    Public PUBLIC_LANGUAGE_LIST_DEEPL(200, 2)
    ''' <summary>
    ''' Plays the same role for the DeepL table, bounding GET_LANGUAGE_CODE_DEEPL's scan.
    ''' </summary>
    Public PUBLIC_LANGUAGE_LIST_DEEPL_MAX
    Public STREAMDECK_IMPORT As Boolean
    Public DRALAVO As String
    Public CLIPBOARD_TXT As String
    Public CLIPBOARD_CTRLC As String
    Public CLIPBOARD_CTRLC_HISTORY As String
    Public TRANSLATE_TEXT As String
    Public WORD_COUNTS As Integer
    Public TRANSLATE_PASSING As Boolean
    Public ENGINE_RUNNING As Boolean
    Public PUBLIC_VERSION_EXE As String
    ''' <summary>
    ''' Empty after a failed check, since GET_VERSION_ONLINE clears it before trying.
    ''' </summary>
    Public PUBLIC_VERSION_ONLINE As String
    Public PUBLIC_WEBPAGE_URL As String
    ''' <summary>
    ''' The homepage, opened by the Website button when PUBLIC_WEBPAGE_URL is empty.
    ''' </summary>
    Public PUBLIC_WEBPAGE_FALLBACK As String = "https://valnetix.com"

    ''' <summary>
    ''' The order of steps matters: the folder exists before any config read or write, and the
    ''' defaults are set last. This means it must run before READ_CONFIG, or the values loaded from
    ''' disk would be replaced.
    ''' </summary>
    Public Sub INIT_STAGE()
        STREAMDECK_IMPORT = False
        DRALAVO = "true"
        TRANSLATE_PASSING = False
        ' ApplicationData resolves to the current user's roaming application-data folder. The
        ' backslash joins assume Windows paths.
        PUBLIC_CONFIG_PATH = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\valnetix"
        PUBLIC_CONFIG_FILE = PUBLIC_CONFIG_PATH & "\config.db"
        ' If creating the folder fails, a message is shown and startup continues, and later reads
        ' and writes report their own errors.
        WRITE_CONFIG_FOLDER(PUBLIC_CONFIG_PATH)
        SET_LANGUAGE_ARRAY()

        ' Every default is stored as text. Indices 12 and 13 are labels from rows 1 and 28 of the
        ' Google table, so GET_LANGUAGE_CODE_GOOGLE turns them into "auto" and "en". Index 16
        ' equals PUBLIC_API_ENGINE(1).
        USER_CONFIG(0) = "light"
        USER_CONFIG(1) = "18"
        USER_CONFIG(2) = ""
        USER_CONFIG(3) = "220274"
        USER_CONFIG(4) = "66FFFF"
        USER_CONFIG(5) = "FFFFFF"
        USER_CONFIG(6) = "000066"
        USER_CONFIG(7) = "100"
        USER_CONFIG(8) = "Segoe UI"
        USER_CONFIG(9) = ""
        USER_CONFIG(10) = ""
        USER_CONFIG(11) = ""
        USER_CONFIG(12) = "Auto [auto]"
        USER_CONFIG(13) = "English [en]"
        ' Flags are kept as the text "false" and "true", not as Boolean values, because the whole
        ' array is saved as text.
        USER_CONFIG(14) = "false"
        USER_CONFIG(15) = "true"
        USER_CONFIG(16) = "Google WEB"
        USER_CONFIG(17) = ""
        USER_CONFIG(18) = ""
    End Sub
    ''' <summary>
    ''' Reads version.txt at the homepage in one GET: its first line is the newest version, its
    ''' second, where there is one, the page to get it from. On any failure both stay "".
    ''' </summary>
    Public Async Function GET_VERSION_ONLINE() As Task
        ' Both are cleared first, so a failed request leaves them empty rather than holding values
        ' from an earlier call.
        PUBLIC_VERSION_ONLINE = ""
        PUBLIC_WEBPAGE_URL = ""
        Try
            Dim CLIENT As New Net.Http.HttpClient
            ' Carriage returns are removed before splitting on line feeds, so CRLF and LF bodies
            ' split alike: "A\r\nB\r\n" gives "A", "B" and "". Split of an empty body still yields
            ' one element, so LINES(0) always exists.
            Dim LINES = Split(Replace(Await CLIENT.GetStringAsync(PUBLIC_WEBPAGE_FALLBACK & "/version.txt"), vbCr, ""), vbLf)
            ' The page is taken only when a second line exists. A body of "A\n" splits to "A" and
            ' "", which leaves the URL empty so the fallback homepage is used.
            If LINES.Length > 1 Then PUBLIC_WEBPAGE_URL = Trim(LINES(1))
            PUBLIC_VERSION_ONLINE = Trim(LINES(0))
        Catch EX As Exception
        End Try
    End Function
    ''' <summary>
    ''' A missing file is not treated as an error: USER_CONFIG simply keeps the defaults set by
    ''' INIT_STAGE.
    ''' </summary>
    Public Sub READ_CONFIG()
        Try
            If File.Exists(PUBLIC_CONFIG_FILE) Then
                ' This StreamReader constructor still detects a byte order mark. Files saved by
                ' WRITE_CONFIG are therefore read as UTF-8, and Encoding.Default applies only to
                ' files without a mark.
                Dim MY_READER As New StreamReader(PUBLIC_CONFIG_FILE, Encoding.Default)
                ' Split replaces the array instead of filling it, so its length follows the file.
                ' The 101 fields WRITE_CONFIG writes, each ending in ";", come back as 102
                ' elements: the values at 0 to 100 plus an empty last one.
                USER_CONFIG = Split(MY_READER.ReadToEnd(), ";")
                MY_READER.Close()
            End If
        Catch EX As Exception
            ' The detail shown is the file path, not the exception text.
            MSG_ERROR("Config Access Error", PUBLIC_CONFIG_FILE, "CONFIG READ")
        End Try
    End Sub
    ''' <summary>
    ''' Each slot is written followed by ";", and slots still Nothing concatenate as empty text.
    ''' Fresh defaults thus start "light;18;;220274;" and end with a run of 82 bare semicolons for
    ''' indices 19 to 100.
    ''' </summary>
    Public Sub WRITE_CONFIG()
        Try
            Dim MY_CONFIG_TEXT As String = ""
            ' The upper bound matches USER_CONFIG's declared last index of 100, so every slot is
            ' saved even when empty.
            For i = 0 To 100
                MY_CONFIG_TEXT = MY_CONFIG_TEXT + USER_CONFIG(i) + ";"
            Next
            ' False overwrites the whole file on each save instead of appending; the encoding writes
            ' UTF-8 with a byte order mark.
            Dim MY_WRITER As New StreamWriter(PUBLIC_CONFIG_FILE, False, New UTF8Encoding(True))
            MY_WRITER.Write(MY_CONFIG_TEXT)
            MY_WRITER.Close()
        Catch EX As Exception
            MSG_ERROR("Config Access Error", PUBLIC_CONFIG_FILE, "CONFIG WRITE")
        End Try
    End Sub
    ''' <summary>
    ''' The folder path comes in as an argument. Directory.CreateDirectory also creates any missing
    ''' parent folders, and the Exists check skips the call when the folder is already there.
    ''' </summary>
    Public Sub WRITE_CONFIG_FOLDER(INPUT_PATH As String)
        Try
            If Directory.Exists(INPUT_PATH) = False Then
                Directory.CreateDirectory(INPUT_PATH)
            End If
        Catch ex As Exception
            ' Unlike the config read and write errors, this one shows the exception message rather
            ' than the path.
            MSG_ERROR("Config Access Error", ex.Message, "CONFIG FOLDER")
        End Try
    End Sub
    ''' <summary>
    ''' A linear scan of rows 1 to PUBLIC_LANGUAGE_LIST_GOOGLE_MAX, where the first label equal to
    ''' the input wins. An unmatched label gives "". For example, "English [en]" hits row 28 and
    ''' returns "en".
    ''' </summary>
    Public Function GET_LANGUAGE_CODE_GOOGLE(INPUT_LNG As String) As String
        For index As Long = 1 To PUBLIC_LANGUAGE_LIST_GOOGLE_MAX
            If INPUT_LNG = PUBLIC_LANGUAGE_LIST_GOOGLE(index, 1) Then
                Return PUBLIC_LANGUAGE_LIST_GOOGLE(index, 2)
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Runs the same scan over the DeepL table. Google labels mostly miss here: "English [en]"
    ''' returns "" because this table only lists "English (British) [EN-GB]" and "English (American)
    ''' [EN-US]". "German [DE]", by contrast, returns "DE" from row 5.
    ''' </summary>
    Public Function GET_LANGUAGE_CODE_DEEPL(INPUT_LNG As String) As String
        For index As Long = 1 To PUBLIC_LANGUAGE_LIST_DEEPL_MAX
            If INPUT_LNG = PUBLIC_LANGUAGE_LIST_DEEPL(index, 1) Then
                Return PUBLIC_LANGUAGE_LIST_DEEPL(index, 2)
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Shows the message, a blank line, then the detail in a critical message box, with
    ''' " - VALNETIX" appended to the title.
    ''' </summary>
    Public Sub MSG_ERROR(INPUT_MESSAGE As String, INPUT_DETAIL As String, INPUT_TITLE As String)
        MsgBox(INPUT_MESSAGE + vbCrLf + vbCrLf + INPUT_DETAIL, MsgBoxStyle.Critical, INPUT_TITLE + " - VALNETIX")
    End Sub
    ''' <summary>
    ''' Fills the fixed tables by direct index assignment, with each table's last row recorded after
    ''' its entries. Rows must stay contiguous from 1, because both lookups scan from 1 up to that
    ''' recorded maximum and never beyond it.
    ''' </summary>
    Public Sub SET_LANGUAGE_ARRAY()
        ' Api Engine List
        PUBLIC_API_ENGINE(1) = "Google WEB"
        ' Matches the default engine label stored in USER_CONFIG(16) for index 1 and the
        ' alternative for index 2.
        PUBLIC_API_ENGINE(2) = "DeepL API"
        ' Language List For Google
        PUBLIC_LANGUAGE_LIST_GOOGLE(1, 1) = "Auto [auto]"
        ' Row 1 is the automatic-detection entry, and its label is the default source language in
        ' USER_CONFIG(12).
        PUBLIC_LANGUAGE_LIST_GOOGLE(1, 2) = "auto"
        PUBLIC_LANGUAGE_LIST_GOOGLE(2, 1) = "Afrikaans [af]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(2, 2) = "af"
        PUBLIC_LANGUAGE_LIST_GOOGLE(3, 1) = "Albanian [sq]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(3, 2) = "sq"
        PUBLIC_LANGUAGE_LIST_GOOGLE(4, 1) = "Amharic [am]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(4, 2) = "am"
        PUBLIC_LANGUAGE_LIST_GOOGLE(5, 1) = "Arabic [ar]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(5, 2) = "ar"
        PUBLIC_LANGUAGE_LIST_GOOGLE(6, 1) = "Armenian [hy]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(6, 2) = "hy"
        PUBLIC_LANGUAGE_LIST_GOOGLE(7, 1) = "Assamese [as]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(7, 2) = "as"
        PUBLIC_LANGUAGE_LIST_GOOGLE(8, 1) = "Aymara [ay]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(8, 2) = "ay"
        PUBLIC_LANGUAGE_LIST_GOOGLE(9, 1) = "Azerbaijani [az]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(9, 2) = "az"
        PUBLIC_LANGUAGE_LIST_GOOGLE(10, 1) = "Bambara [bm]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(10, 2) = "bm"
        PUBLIC_LANGUAGE_LIST_GOOGLE(11, 1) = "Basque [eu]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(11, 2) = "eu"
        PUBLIC_LANGUAGE_LIST_GOOGLE(12, 1) = "Belarusian [be]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(12, 2) = "be"
        PUBLIC_LANGUAGE_LIST_GOOGLE(13, 1) = "Bengali [bn]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(13, 2) = "bn"
        PUBLIC_LANGUAGE_LIST_GOOGLE(14, 1) = "Bhojpuri [bho]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(14, 2) = "bho"
        PUBLIC_LANGUAGE_LIST_GOOGLE(15, 1) = "Bosnian [bs]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(15, 2) = "bs"
        PUBLIC_LANGUAGE_LIST_GOOGLE(16, 1) = "Bulgarian [bg]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(16, 2) = "bg"
        PUBLIC_LANGUAGE_LIST_GOOGLE(17, 1) = "Catalan [ca]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(17, 2) = "ca"
        PUBLIC_LANGUAGE_LIST_GOOGLE(18, 1) = "Cebuano [ceb]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(18, 2) = "ceb"
        PUBLIC_LANGUAGE_LIST_GOOGLE(19, 1) = "Chinese (Simplified) [zh-CN]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(19, 2) = "zh-CN"
        PUBLIC_LANGUAGE_LIST_GOOGLE(20, 1) = "Chinese (Traditional) [zh-TW]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(20, 2) = "zh-TW"
        PUBLIC_LANGUAGE_LIST_GOOGLE(21, 1) = "Corsican [co]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(21, 2) = "co"
        PUBLIC_LANGUAGE_LIST_GOOGLE(22, 1) = "Croatian [hr]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(22, 2) = "hr"
        PUBLIC_LANGUAGE_LIST_GOOGLE(23, 1) = "Czech [cs]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(23, 2) = "cs"
        PUBLIC_LANGUAGE_LIST_GOOGLE(24, 1) = "Danish [da]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(24, 2) = "da"
        PUBLIC_LANGUAGE_LIST_GOOGLE(25, 1) = "Dhivehi [dv]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(25, 2) = "dv"
        PUBLIC_LANGUAGE_LIST_GOOGLE(26, 1) = "Dogri [doi]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(26, 2) = "doi"
        PUBLIC_LANGUAGE_LIST_GOOGLE(27, 1) = "Dutch [nl]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(27, 2) = "nl"
        PUBLIC_LANGUAGE_LIST_GOOGLE(28, 1) = "English [en]"
        ' Row 28 holds the label used as the default target language in USER_CONFIG(13).
        PUBLIC_LANGUAGE_LIST_GOOGLE(28, 2) = "en"
        PUBLIC_LANGUAGE_LIST_GOOGLE(29, 1) = "Esperanto [eo]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(29, 2) = "eo"
        PUBLIC_LANGUAGE_LIST_GOOGLE(30, 1) = "Estonian [et]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(30, 2) = "et"
        PUBLIC_LANGUAGE_LIST_GOOGLE(31, 1) = "Ewe [ee]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(31, 2) = "ee"
        PUBLIC_LANGUAGE_LIST_GOOGLE(32, 1) = "Filipino (Tagalog) [fil]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(32, 2) = "fil"
        PUBLIC_LANGUAGE_LIST_GOOGLE(33, 1) = "Finnish [fi]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(33, 2) = "fi"
        PUBLIC_LANGUAGE_LIST_GOOGLE(34, 1) = "French [fr]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(34, 2) = "fr"
        PUBLIC_LANGUAGE_LIST_GOOGLE(35, 1) = "Frisian [fy]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(35, 2) = "fy"
        PUBLIC_LANGUAGE_LIST_GOOGLE(36, 1) = "Galician [gl]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(36, 2) = "gl"
        PUBLIC_LANGUAGE_LIST_GOOGLE(37, 1) = "Georgian [ka]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(37, 2) = "ka"
        PUBLIC_LANGUAGE_LIST_GOOGLE(38, 1) = "German [de]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(38, 2) = "de"
        PUBLIC_LANGUAGE_LIST_GOOGLE(39, 1) = "Greek [el]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(39, 2) = "el"
        PUBLIC_LANGUAGE_LIST_GOOGLE(40, 1) = "Guarani [gn]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(40, 2) = "gn"
        PUBLIC_LANGUAGE_LIST_GOOGLE(41, 1) = "Gujarati [gu]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(41, 2) = "gu"
        PUBLIC_LANGUAGE_LIST_GOOGLE(42, 1) = "Haitian Creole [ht]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(42, 2) = "ht"
        PUBLIC_LANGUAGE_LIST_GOOGLE(43, 1) = "Hausa [ha]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(43, 2) = "ha"
        PUBLIC_LANGUAGE_LIST_GOOGLE(44, 1) = "Hawaiian [haw]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(44, 2) = "haw"
        PUBLIC_LANGUAGE_LIST_GOOGLE(45, 1) = "Hebrew [he]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(45, 2) = "he"
        PUBLIC_LANGUAGE_LIST_GOOGLE(46, 1) = "Hindi [hi]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(46, 2) = "hi"
        PUBLIC_LANGUAGE_LIST_GOOGLE(47, 1) = "Hmong [hmn]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(47, 2) = "hmn"
        PUBLIC_LANGUAGE_LIST_GOOGLE(48, 1) = "Hungarian [hu]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(48, 2) = "hu"
        PUBLIC_LANGUAGE_LIST_GOOGLE(49, 1) = "Icelandic [is]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(49, 2) = "is"
        PUBLIC_LANGUAGE_LIST_GOOGLE(50, 1) = "Igbo [ig]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(50, 2) = "ig"
        PUBLIC_LANGUAGE_LIST_GOOGLE(51, 1) = "Ilocano [ilo]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(51, 2) = "ilo"
        PUBLIC_LANGUAGE_LIST_GOOGLE(52, 1) = "Indonesian [id]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(52, 2) = "id"
        PUBLIC_LANGUAGE_LIST_GOOGLE(53, 1) = "Irish [ga]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(53, 2) = "ga"
        PUBLIC_LANGUAGE_LIST_GOOGLE(54, 1) = "Italian [it]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(54, 2) = "it"
        PUBLIC_LANGUAGE_LIST_GOOGLE(55, 1) = "Japanese [ja]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(55, 2) = "ja"
        PUBLIC_LANGUAGE_LIST_GOOGLE(56, 1) = "Javanese [jv]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(56, 2) = "jv"
        PUBLIC_LANGUAGE_LIST_GOOGLE(57, 1) = "Kannada [kn]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(57, 2) = "kn"
        PUBLIC_LANGUAGE_LIST_GOOGLE(58, 1) = "Kazakh [kk]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(58, 2) = "kk"
        PUBLIC_LANGUAGE_LIST_GOOGLE(59, 1) = "Khmer [km]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(59, 2) = "km"
        PUBLIC_LANGUAGE_LIST_GOOGLE(60, 1) = "Kinyarwanda [rw]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(60, 2) = "rw"
        PUBLIC_LANGUAGE_LIST_GOOGLE(61, 1) = "Konkani [gom]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(61, 2) = "gom"
        PUBLIC_LANGUAGE_LIST_GOOGLE(62, 1) = "Korean [ko]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(62, 2) = "ko"
        PUBLIC_LANGUAGE_LIST_GOOGLE(63, 1) = "Krio [kri]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(63, 2) = "kri"
        PUBLIC_LANGUAGE_LIST_GOOGLE(64, 1) = "Kurdish [ku]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(64, 2) = "ku"
        PUBLIC_LANGUAGE_LIST_GOOGLE(65, 1) = "Kurdish (Sorani) [ckb]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(65, 2) = "ckb"
        PUBLIC_LANGUAGE_LIST_GOOGLE(66, 1) = "Kyrgyz [ky]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(66, 2) = "ky"
        PUBLIC_LANGUAGE_LIST_GOOGLE(67, 1) = "Lao [lo]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(67, 2) = "lo"
        PUBLIC_LANGUAGE_LIST_GOOGLE(68, 1) = "Latin [la]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(68, 2) = "la"
        PUBLIC_LANGUAGE_LIST_GOOGLE(69, 1) = "Latvian [lv]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(69, 2) = "lv"
        PUBLIC_LANGUAGE_LIST_GOOGLE(70, 1) = "Lingala [ln]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(70, 2) = "ln"
        PUBLIC_LANGUAGE_LIST_GOOGLE(71, 1) = "Lithuanian [lt]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(71, 2) = "lt"
        PUBLIC_LANGUAGE_LIST_GOOGLE(72, 1) = "Luganda [lg]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(72, 2) = "lg"
        PUBLIC_LANGUAGE_LIST_GOOGLE(73, 1) = "Luxembourgish [lb]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(73, 2) = "lb"
        PUBLIC_LANGUAGE_LIST_GOOGLE(74, 1) = "Macedonian [mk]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(74, 2) = "mk"
        PUBLIC_LANGUAGE_LIST_GOOGLE(75, 1) = "Maithili [mai]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(75, 2) = "mai"
        PUBLIC_LANGUAGE_LIST_GOOGLE(76, 1) = "Malagasy [mg]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(76, 2) = "mg"
        PUBLIC_LANGUAGE_LIST_GOOGLE(77, 1) = "Malay [ms]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(77, 2) = "ms"
        PUBLIC_LANGUAGE_LIST_GOOGLE(78, 1) = "Malayalam [ml]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(78, 2) = "ml"
        PUBLIC_LANGUAGE_LIST_GOOGLE(79, 1) = "Maltese [mt]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(79, 2) = "mt"
        PUBLIC_LANGUAGE_LIST_GOOGLE(80, 1) = "Maori [mi]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(80, 2) = "mi"
        PUBLIC_LANGUAGE_LIST_GOOGLE(81, 1) = "Marathi [mr]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(81, 2) = "mr"
        PUBLIC_LANGUAGE_LIST_GOOGLE(82, 1) = "Meiteilon (Manipuri) [mni-Mtei]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(82, 2) = "mni-Mtei"
        PUBLIC_LANGUAGE_LIST_GOOGLE(83, 1) = "Mizo [lus]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(83, 2) = "lus"
        PUBLIC_LANGUAGE_LIST_GOOGLE(84, 1) = "Mongolian [mn]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(84, 2) = "mn"
        PUBLIC_LANGUAGE_LIST_GOOGLE(85, 1) = "Myanmar (Burmese) [my]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(85, 2) = "my"
        PUBLIC_LANGUAGE_LIST_GOOGLE(86, 1) = "Nepali [ne]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(86, 2) = "ne"
        PUBLIC_LANGUAGE_LIST_GOOGLE(87, 1) = "Norwegian [no]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(87, 2) = "no"
        PUBLIC_LANGUAGE_LIST_GOOGLE(88, 1) = "Nyanja (Chichewa) [ny]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(88, 2) = "ny"
        PUBLIC_LANGUAGE_LIST_GOOGLE(89, 1) = "Odia (Oriya) [or]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(89, 2) = "or"
        PUBLIC_LANGUAGE_LIST_GOOGLE(90, 1) = "Oromo [om]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(90, 2) = "om"
        PUBLIC_LANGUAGE_LIST_GOOGLE(91, 1) = "Pashto [ps]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(91, 2) = "ps"
        PUBLIC_LANGUAGE_LIST_GOOGLE(92, 1) = "Persian [fa]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(92, 2) = "fa"
        PUBLIC_LANGUAGE_LIST_GOOGLE(93, 1) = "Polish [pl]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(93, 2) = "pl"
        PUBLIC_LANGUAGE_LIST_GOOGLE(94, 1) = "Portuguese (Portugal, Brazil) [pt]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(94, 2) = "pt"
        PUBLIC_LANGUAGE_LIST_GOOGLE(95, 1) = "Punjabi [pa]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(95, 2) = "pa"
        PUBLIC_LANGUAGE_LIST_GOOGLE(96, 1) = "Quechua [qu]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(96, 2) = "qu"
        PUBLIC_LANGUAGE_LIST_GOOGLE(97, 1) = "Romanian [ro]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(97, 2) = "ro"
        PUBLIC_LANGUAGE_LIST_GOOGLE(98, 1) = "Russian [ru]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(98, 2) = "ru"
        PUBLIC_LANGUAGE_LIST_GOOGLE(99, 1) = "Samoan [sm]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(99, 2) = "sm"
        PUBLIC_LANGUAGE_LIST_GOOGLE(100, 1) = "Sanskrit [sa]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(100, 2) = "sa"
        PUBLIC_LANGUAGE_LIST_GOOGLE(101, 1) = "Scots Gaelic [gd]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(101, 2) = "gd"
        PUBLIC_LANGUAGE_LIST_GOOGLE(102, 1) = "Sepedi [nso]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(102, 2) = "nso"
        PUBLIC_LANGUAGE_LIST_GOOGLE(103, 1) = "Serbian [sr]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(103, 2) = "sr"
        PUBLIC_LANGUAGE_LIST_GOOGLE(104, 1) = "Sesotho [st]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(104, 2) = "st"
        PUBLIC_LANGUAGE_LIST_GOOGLE(105, 1) = "Shona [sn]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(105, 2) = "sn"
        PUBLIC_LANGUAGE_LIST_GOOGLE(106, 1) = "Sindhi [sd]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(106, 2) = "sd"
        PUBLIC_LANGUAGE_LIST_GOOGLE(107, 1) = "Sinhala (Sinhalese) [si]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(107, 2) = "si"
        PUBLIC_LANGUAGE_LIST_GOOGLE(108, 1) = "Slovak [sk]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(108, 2) = "sk"
        PUBLIC_LANGUAGE_LIST_GOOGLE(109, 1) = "Slovenian [sl]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(109, 2) = "sl"
        PUBLIC_LANGUAGE_LIST_GOOGLE(110, 1) = "Somali [so]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(110, 2) = "so"
        PUBLIC_LANGUAGE_LIST_GOOGLE(111, 1) = "Spanish [es]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(111, 2) = "es"
        PUBLIC_LANGUAGE_LIST_GOOGLE(112, 1) = "Sundanese [su]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(112, 2) = "su"
        PUBLIC_LANGUAGE_LIST_GOOGLE(113, 1) = "Swahili [sw]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(113, 2) = "sw"
        PUBLIC_LANGUAGE_LIST_GOOGLE(114, 1) = "Swedish [sv]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(114, 2) = "sv"
        PUBLIC_LANGUAGE_LIST_GOOGLE(115, 1) = "Tagalog (Filipino) [tl]"
        ' The separate Filipino and Tagalog rows have distinct labels and codes, so each maps to
        ' its own code.
        PUBLIC_LANGUAGE_LIST_GOOGLE(115, 2) = "tl"
        PUBLIC_LANGUAGE_LIST_GOOGLE(116, 1) = "Tajik [tg]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(116, 2) = "tg"
        PUBLIC_LANGUAGE_LIST_GOOGLE(117, 1) = "Tamil [ta]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(117, 2) = "ta"
        PUBLIC_LANGUAGE_LIST_GOOGLE(118, 1) = "Tatar [tt]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(118, 2) = "tt"
        PUBLIC_LANGUAGE_LIST_GOOGLE(119, 1) = "Telugu [te]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(119, 2) = "te"
        PUBLIC_LANGUAGE_LIST_GOOGLE(120, 1) = "Thai [th]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(120, 2) = "th"
        PUBLIC_LANGUAGE_LIST_GOOGLE(121, 1) = "Tigrinya [ti]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(121, 2) = "ti"
        PUBLIC_LANGUAGE_LIST_GOOGLE(122, 1) = "Tsonga [ts]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(122, 2) = "ts"
        PUBLIC_LANGUAGE_LIST_GOOGLE(123, 1) = "Turkish [tr]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(123, 2) = "tr"
        PUBLIC_LANGUAGE_LIST_GOOGLE(124, 1) = "Turkmen [tk]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(124, 2) = "tk"
        PUBLIC_LANGUAGE_LIST_GOOGLE(125, 1) = "Twi (Akan) [ak]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(125, 2) = "ak"
        PUBLIC_LANGUAGE_LIST_GOOGLE(126, 1) = "Ukrainian [uk]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(126, 2) = "uk"
        PUBLIC_LANGUAGE_LIST_GOOGLE(127, 1) = "Urdu [ur]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(127, 2) = "ur"
        PUBLIC_LANGUAGE_LIST_GOOGLE(128, 1) = "Uyghur [ug]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(128, 2) = "ug"
        PUBLIC_LANGUAGE_LIST_GOOGLE(129, 1) = "Uzbek [uz]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(129, 2) = "uz"
        PUBLIC_LANGUAGE_LIST_GOOGLE(130, 1) = "Vietnamese [vi]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(130, 2) = "vi"
        PUBLIC_LANGUAGE_LIST_GOOGLE(131, 1) = "Welsh [cy]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(131, 2) = "cy"
        PUBLIC_LANGUAGE_LIST_GOOGLE(132, 1) = "Xhosa [xh]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(132, 2) = "xh"
        PUBLIC_LANGUAGE_LIST_GOOGLE(133, 1) = "Yiddish [yi]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(133, 2) = "yi"
        PUBLIC_LANGUAGE_LIST_GOOGLE(134, 1) = "Yoruba [yo]"
        PUBLIC_LANGUAGE_LIST_GOOGLE(134, 2) = "yo"
        ' This must equal the last row assigned above. A smaller value hides the trailing rows
        ' from GET_LANGUAGE_CODE_GOOGLE, so a user choosing one of them gets "".
        PUBLIC_LANGUAGE_LIST_GOOGLE_MAX = 134
        ' Language List For DeepL
        PUBLIC_LANGUAGE_LIST_DEEPL(1, 1) = "Auto [AUTO]"
        ' DeepL codes are upper case, and the labels carry them in brackets in the same pattern as
        ' the Google table.
        PUBLIC_LANGUAGE_LIST_DEEPL(1, 2) = "AUTO"
        PUBLIC_LANGUAGE_LIST_DEEPL(2, 1) = "Bulgarian [BG]"
        PUBLIC_LANGUAGE_LIST_DEEPL(2, 2) = "BG"
        PUBLIC_LANGUAGE_LIST_DEEPL(3, 1) = "Czech [CS]"
        PUBLIC_LANGUAGE_LIST_DEEPL(3, 2) = "CS"
        PUBLIC_LANGUAGE_LIST_DEEPL(4, 1) = "Danish [DA]"
        PUBLIC_LANGUAGE_LIST_DEEPL(4, 2) = "DA"
        PUBLIC_LANGUAGE_LIST_DEEPL(5, 1) = "German [DE]"
        PUBLIC_LANGUAGE_LIST_DEEPL(5, 2) = "DE"
        PUBLIC_LANGUAGE_LIST_DEEPL(6, 1) = "Greek [EL]"
        PUBLIC_LANGUAGE_LIST_DEEPL(6, 2) = "EL"
        PUBLIC_LANGUAGE_LIST_DEEPL(7, 1) = "English (British) [EN-GB]"
        PUBLIC_LANGUAGE_LIST_DEEPL(7, 2) = "EN-GB"
        PUBLIC_LANGUAGE_LIST_DEEPL(8, 1) = "English (American) [EN-US]"
        PUBLIC_LANGUAGE_LIST_DEEPL(8, 2) = "EN-US"
        PUBLIC_LANGUAGE_LIST_DEEPL(9, 1) = "Spanish [ES]"
        PUBLIC_LANGUAGE_LIST_DEEPL(9, 2) = "ES"
        PUBLIC_LANGUAGE_LIST_DEEPL(10, 1) = "Estonian [ET]"
        PUBLIC_LANGUAGE_LIST_DEEPL(10, 2) = "ET"
        PUBLIC_LANGUAGE_LIST_DEEPL(11, 1) = "Finnish [FI]"
        PUBLIC_LANGUAGE_LIST_DEEPL(11, 2) = "FI"
        PUBLIC_LANGUAGE_LIST_DEEPL(12, 1) = "French [FR]"
        PUBLIC_LANGUAGE_LIST_DEEPL(12, 2) = "FR"
        PUBLIC_LANGUAGE_LIST_DEEPL(13, 1) = "Hungarian [HU]"
        PUBLIC_LANGUAGE_LIST_DEEPL(13, 2) = "HU"
        PUBLIC_LANGUAGE_LIST_DEEPL(14, 1) = "Indonesian [ID]"
        PUBLIC_LANGUAGE_LIST_DEEPL(14, 2) = "ID"
        PUBLIC_LANGUAGE_LIST_DEEPL(15, 1) = "Italian [IT]"
        PUBLIC_LANGUAGE_LIST_DEEPL(15, 2) = "IT"
        PUBLIC_LANGUAGE_LIST_DEEPL(16, 1) = "Japanese [JA]"
        PUBLIC_LANGUAGE_LIST_DEEPL(16, 2) = "JA"
        PUBLIC_LANGUAGE_LIST_DEEPL(17, 1) = "Korean [KO]"
        PUBLIC_LANGUAGE_LIST_DEEPL(17, 2) = "KO"
        PUBLIC_LANGUAGE_LIST_DEEPL(18, 1) = "Lithuanian [LT]"
        PUBLIC_LANGUAGE_LIST_DEEPL(18, 2) = "LT"
        PUBLIC_LANGUAGE_LIST_DEEPL(19, 1) = "Latvian [LV]"
        PUBLIC_LANGUAGE_LIST_DEEPL(19, 2) = "LV"
        PUBLIC_LANGUAGE_LIST_DEEPL(20, 1) = "Dutch [NL]"
        PUBLIC_LANGUAGE_LIST_DEEPL(20, 2) = "NL"
        PUBLIC_LANGUAGE_LIST_DEEPL(21, 1) = "Polish [PL]"
        PUBLIC_LANGUAGE_LIST_DEEPL(21, 2) = "PL"
        PUBLIC_LANGUAGE_LIST_DEEPL(22, 1) = "Portuguese (Brazilian) [PT-BR]"
        ' The three Portuguese rows have distinct labels, so an exact-match lookup returns PT-BR,
        ' PT-PT or PT depending on which label was chosen.
        PUBLIC_LANGUAGE_LIST_DEEPL(22, 2) = "PT-BR"
        PUBLIC_LANGUAGE_LIST_DEEPL(23, 1) = "Portuguese [PT-PT]"
        PUBLIC_LANGUAGE_LIST_DEEPL(23, 2) = "PT-PT"
        PUBLIC_LANGUAGE_LIST_DEEPL(24, 1) = "Portuguese [PT]"
        PUBLIC_LANGUAGE_LIST_DEEPL(24, 2) = "PT"
        PUBLIC_LANGUAGE_LIST_DEEPL(25, 1) = "Romanian [RO]"
        PUBLIC_LANGUAGE_LIST_DEEPL(25, 2) = "RO"
        PUBLIC_LANGUAGE_LIST_DEEPL(26, 1) = "Russian [RU]"
        PUBLIC_LANGUAGE_LIST_DEEPL(26, 2) = "RU"
        PUBLIC_LANGUAGE_LIST_DEEPL(27, 1) = "Slovak [SK]"
        PUBLIC_LANGUAGE_LIST_DEEPL(27, 2) = "SK"
        PUBLIC_LANGUAGE_LIST_DEEPL(28, 1) = "Slovenian [SL]"
        PUBLIC_LANGUAGE_LIST_DEEPL(28, 2) = "SL"
        PUBLIC_LANGUAGE_LIST_DEEPL(29, 1) = "Swedish [SV]"
        PUBLIC_LANGUAGE_LIST_DEEPL(29, 2) = "SV"
        PUBLIC_LANGUAGE_LIST_DEEPL(30, 1) = "Turkish [TR]"
        PUBLIC_LANGUAGE_LIST_DEEPL(30, 2) = "TR"
        PUBLIC_LANGUAGE_LIST_DEEPL(31, 1) = "Ukrainian [UK]"
        PUBLIC_LANGUAGE_LIST_DEEPL(31, 2) = "UK"
        PUBLIC_LANGUAGE_LIST_DEEPL(32, 1) = "Chinese [ZH]"
        PUBLIC_LANGUAGE_LIST_DEEPL(32, 2) = "ZH"
        ' Equals the last DeepL row above, 32, which is the bound GET_LANGUAGE_CODE_DEEPL scans
        ' to.
        PUBLIC_LANGUAGE_LIST_DEEPL_MAX = 32
    End Sub
End Module
