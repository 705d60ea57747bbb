Imports dralavo
Imports Xunit

' CORE keeps its state in module globals, so no two tests may run at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class CoreTests
    ''' <summary>
    ''' Points the config folder at a new temporary folder (ApplicationData follows
    ''' XDG_CONFIG_HOME on Linux, and is "" unless that folder exists), then fills the defaults as
    ''' the program does at start.
    ''' </summary>
    Public Shared Sub START_WITH_FRESH_CONFIG()
        Dim TMP_DIR = IO.Directory.CreateTempSubdirectory().CreateSubdirectory("config").FullName
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", TMP_DIR)
        INIT_STAGE()
    End Sub

    <Fact>
    Public Sub WRITE_THEN_READ_KEEPS_A_CHANGED_SLOT_AND_THE_DEFAULTS()
        START_WITH_FRESH_CONFIG()
        USER_CONFIG(1) = "24"
        WRITE_CONFIG()
        USER_CONFIG(1) = "changed after saving"

        READ_CONFIG()

        Assert.StartsWith(IO.Path.GetTempPath(), PUBLIC_CONFIG_FILE)
        Assert.True(IO.File.Exists(PUBLIC_CONFIG_FILE))
        Assert.Equal("24", USER_CONFIG(1))
        ' Slot 0 is first in the file, after the byte order mark that READ_CONFIG must drop.
        Assert.Equal("light", USER_CONFIG(0))
        Assert.Equal("English [en]", USER_CONFIG(13))
        Assert.Equal("Google WEB", USER_CONFIG(16))
    End Sub

    <Fact>
    Public Sub READ_WITH_NO_FILE_KEEPS_THE_DEFAULTS()
        START_WITH_FRESH_CONFIG()

        READ_CONFIG()

        Assert.False(IO.File.Exists(PUBLIC_CONFIG_FILE))
        Assert.Equal("light", USER_CONFIG(0))
        Assert.Equal("Auto [auto]", USER_CONFIG(12))
        Assert.Equal("220274", USER_CONFIG(3))
    End Sub

    <Fact>
    Public Sub LANGUAGE_LOOKUPS_MATCH_ONLY_THEIR_OWN_LIST()
        START_WITH_FRESH_CONFIG()

        Assert.Equal("auto", GET_LANGUAGE_CODE_GOOGLE("Auto [auto]"))
        Assert.Equal("yo", GET_LANGUAGE_CODE_GOOGLE("Yoruba [yo]"))
        Assert.Equal("", GET_LANGUAGE_CODE_GOOGLE("Auto [AUTO]"))
        Assert.Equal("EN-US", GET_LANGUAGE_CODE_DEEPL("English (American) [EN-US]"))
        Assert.Equal("ZH", GET_LANGUAGE_CODE_DEEPL("Chinese [ZH]"))
        Assert.Equal("", GET_LANGUAGE_CODE_DEEPL("English [en]"))
    End Sub
End Class
