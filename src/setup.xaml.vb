' Settings window that edits the shared USER_CONFIG array: the theme and its four colours, font
' and font size, main-window position, translation engine with its source and target languages,
' API keys, auto-paste and confirmation sound. Each handler changes one or more slots, then calls
' WRITE_CONFIG followed by READ_CONFIG, so the array is saved and reloaded at once. Changes the
' main window has to show also go through UPDATE_MAIN_GUI. SETUP_Initialized fills the lists and
' controls from the stored slots while FIRST_RUN is True, which keeps the language and engine
' handlers from saving during that fill. Engine and language changes also empty the shared
' clipboard and translation strings through RESET_TRANSLATING_CACHE.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows.Threading
Imports System.Windows.Input

Public Class SETUP
    ''' <summary>
    ''' True only while SETUP_Initialized fills the controls; the translation-list and engine
    ''' handlers check it, so selections made by the fill are neither saved back nor clear the
    ''' cache.
    ''' </summary>
    Public FIRST_RUN As Boolean

    ''' <summary>
    ''' Also wired to the two light colour previews, so picking a light colour selects the light
    ''' theme as well; SET_THEME runs after the reload so the marker follows the saved slot 0.
    ''' </summary>
    Private Sub SET_LIGHT_THEME_Click(sender As Object, e As RoutedEventArgs) Handles SET_LIGHT_THEME.Click, COLOR_PREVIEW_C.Click, COLOR_PREVIEW_D.Click

        USER_CONFIG(0) = "light"

        WRITE_CONFIG()
        READ_CONFIG()

        UPDATE_MAIN_GUI()
        SET_THEME()

    End Sub

    ''' <summary>
    ''' Does the same as the light handler with the value "dark" for slot 0, and is also wired to
    ''' the two dark colour previews.
    ''' </summary>
    Private Sub SET_DARK_THEME_Click(sender As Object, e As RoutedEventArgs) Handles SET_DARK_THEME.Click, COLOR_PREVIEW_A.Click, COLOR_PREVIEW_B.Click

        USER_CONFIG(0) = "dark"

        WRITE_CONFIG()
        READ_CONFIG()

        UPDATE_MAIN_GUI()
        SET_THEME()

    End Sub

    ''' <summary>
    ''' Strips every "#" and uppercases, then requires exactly six characters that CLng can read as
    ''' hex. For "#1a2B3c" the text becomes "1A2B3C", which parses to 1715004 and returns True;
    ''' "12345G" makes CLng throw and returns False. Six hex digits are at most FFFFFF, or 16777215,
    ''' so any value that parses also passes the bound.
    ''' </summary>
    Private Function VALID_HEX_COLOR(INPUT_COLOR As String) As Boolean

        Dim TMP_COLOR As String
        TMP_COLOR = UCase(Replace(INPUT_COLOR, "#", ""))

        If TMP_COLOR.Length <> 6 Then
            Return False
        End If

        Try
            If CLng("&H" & TMP_COLOR) < 16777216 Then Return True Else Return False
        Catch EX As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' First dark colour, slot 3. PUBLIC_SELECT_COLOR is cleared before the modal COLOR_SELECT
    ''' dialog, so only a non-empty value left there after it closes is saved, and an earlier pick
    ''' is never reapplied. This handler writes its in-memory "dark" in slot 0 only when a colour is
    ''' saved.
    ''' </summary>
    Private Sub COLOR_PREVIEW_A_Click(sender As Object, e As RoutedEventArgs) Handles COLOR_PREVIEW_A.Click
        USER_CONFIG(0) = "dark"
        PUBLIC_SELECT_COLOR = ""
        Dim PALETTE As New COLOR_SELECT
        PALETTE.ShowDialog()

        If PUBLIC_SELECT_COLOR <> "" Then
            USER_CONFIG(3) = PUBLIC_SELECT_COLOR
            WRITE_CONFIG()
            READ_CONFIG()

            ' Prefixing "FF" gives an opaque alpha byte. On little-endian machines BitConverter
            ' returns the Long's bytes lowest first, so for "1A2B3C" the value &HFF1A2B3C yields
            ' the bytes 3C, 2B, 1A, FF, and FromArgb receives alpha FF, red 1A, green 2B and blue
            ' 3C.
            Dim RGB = BitConverter.GetBytes(CLng("&HFF" & PUBLIC_SELECT_COLOR))
            COLOR_PREVIEW_A.Background = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))
            UPDATE_MAIN_GUI()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as COLOR_PREVIEW_A_Click for the second dark colour, slot 4.
    ''' </summary>
    Private Sub COLOR_PREVIEW_B_Click(sender As Object, e As RoutedEventArgs) Handles COLOR_PREVIEW_B.Click
        USER_CONFIG(0) = "dark"
        PUBLIC_SELECT_COLOR = ""
        Dim PALETTE As New COLOR_SELECT
        PALETTE.ShowDialog()

        If PUBLIC_SELECT_COLOR <> "" Then
            USER_CONFIG(4) = PUBLIC_SELECT_COLOR
            WRITE_CONFIG()
            READ_CONFIG()

            Dim RGB = BitConverter.GetBytes(CLng("&HFF" & PUBLIC_SELECT_COLOR))
            COLOR_PREVIEW_B.Background = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))
            UPDATE_MAIN_GUI()
        End If
    End Sub

    ''' <summary>
    ''' Same flow for the first light colour, slot 5, with slot 0 set to "light".
    ''' </summary>
    Private Sub COLOR_PREVIEW_C_Click(sender As Object, e As RoutedEventArgs) Handles COLOR_PREVIEW_C.Click
        USER_CONFIG(0) = "light"
        PUBLIC_SELECT_COLOR = ""
        Dim PALETTE As New COLOR_SELECT
        PALETTE.ShowDialog()

        If PUBLIC_SELECT_COLOR <> "" Then
            USER_CONFIG(5) = PUBLIC_SELECT_COLOR
            WRITE_CONFIG()
            READ_CONFIG()

            Dim RGB = BitConverter.GetBytes(CLng("&HFF" & PUBLIC_SELECT_COLOR))
            COLOR_PREVIEW_C.Background = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))
            UPDATE_MAIN_GUI()
        End If
    End Sub

    ''' <summary>
    ''' Same flow for the second light colour, slot 6.
    ''' </summary>
    Private Sub COLOR_PREVIEW_D_Click(sender As Object, e As RoutedEventArgs) Handles COLOR_PREVIEW_D.Click
        USER_CONFIG(0) = "light"
        PUBLIC_SELECT_COLOR = ""
        Dim PALETTE As New COLOR_SELECT
        PALETTE.ShowDialog()

        If PUBLIC_SELECT_COLOR <> "" Then
            USER_CONFIG(6) = PUBLIC_SELECT_COLOR
            WRITE_CONFIG()
            READ_CONFIG()

            Dim RGB = BitConverter.GetBytes(CLng("&HFF" & PUBLIC_SELECT_COLOR))
            COLOR_PREVIEW_D.Background = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))
            UPDATE_MAIN_GUI()
        End If
    End Sub
    ''' <summary>
    ''' Raises the shared PUBLIC_REFRESH_MAINWINDOW flag and activates the main window, then this
    ''' window again, so focus ends back on the settings window.
    ''' </summary>
    Sub UPDATE_MAIN_GUI()
        PUBLIC_REFRESH_MAINWINDOW = True
        Application.Current.MainWindow.Activate()
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Restores the two light colours, saves them, and repaints previews C and D from the reloaded
    ''' slots, using the same byte order as the preview click handlers.
    ''' </summary>
    Private Sub COLOR_RESET_LIGHT_Click(sender As Object, e As RoutedEventArgs) Handles COLOR_RESET_LIGHT.Click
        USER_CONFIG(5) = "FFFFFF"
        USER_CONFIG(6) = "000066"

        WRITE_CONFIG()
        READ_CONFIG()

        Dim RGB = System.BitConverter.GetBytes(CLng("&HFF" & USER_CONFIG(5)))
        COLOR_PREVIEW_C.Background = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))
        RGB = System.BitConverter.GetBytes(CLng("&HFF" & USER_CONFIG(6)))
        COLOR_PREVIEW_D.Background = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))

        UPDATE_MAIN_GUI()
    End Sub

    ''' <summary>
    ''' Dark counterpart for slots 3 and 4 and for previews A and B.
    ''' </summary>
    Private Sub COLOR_RESET_DARK_Click(sender As Object, e As RoutedEventArgs) Handles COLOR_RESET_DARK.Click
        USER_CONFIG(3) = "220274"
        USER_CONFIG(4) = "66FFFF"

        WRITE_CONFIG()
        READ_CONFIG()

        Dim RGB = System.BitConverter.GetBytes(CLng("&HFF" & USER_CONFIG(3)))
        COLOR_PREVIEW_A.Background = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))

        RGB = System.BitConverter.GetBytes(CLng("&HFF" & USER_CONFIG(4)))
        COLOR_PREVIEW_B.Background = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))

        UPDATE_MAIN_GUI()

    End Sub


    ''' <summary>
    ''' Moves the window 300 units left and 200 units down from the position it has when loaded.
    ''' </summary>
    Private Sub SETUP_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded
        Me.Left = Me.Left - 300
        Me.Top = Me.Top + 200
    End Sub

    ''' <summary>
    ''' FIRST_RUN stays True until the lists, colours, check boxes and position label are filled, so
    ''' the guarded SelectionChanged handlers ignore the selections made here. The font list and
    ''' check-box handlers are not guarded and may save during the fill.
    ''' </summary>
    Private Sub SETUP_Initialized(sender As Object, e As EventArgs) Handles MyBase.Initialized
        FIRST_RUN = True
        ' The Stream Deck controls start hidden and are shown only when STREAMDECK_IMPORT is True.
        STREAM_DECK.Visibility = Visibility.Hidden
        VERSION_STREAMDECK.Visibility = Visibility.Hidden
        If STREAMDECK_IMPORT = True Then STREAM_DECK.Visibility = Visibility.Visible
        If STREAMDECK_IMPORT = True Then VERSION_STREAMDECK.Visibility = Visibility.Visible

        GET_ALL_FONTS()
        GET_ALL_ENGINE()
        GET_ALL_LANGUAGE_LIST()
        GET_ALL_API_KEYS()

        'Set cur Colors
        Dim RGB = System.BitConverter.GetBytes(CLng("&HFF" & USER_CONFIG(3)))
        COLOR_PREVIEW_A.Background = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))

        RGB = System.BitConverter.GetBytes(CLng("&HFF" & USER_CONFIG(4)))
        COLOR_PREVIEW_B.Background = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))

        RGB = System.BitConverter.GetBytes(CLng("&HFF" & USER_CONFIG(5)))
        COLOR_PREVIEW_C.Background = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))

        RGB = System.BitConverter.GetBytes(CLng("&HFF" & USER_CONFIG(6)))
        COLOR_PREVIEW_D.Background = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))

        ' Only the exact text "true" checks a box; any other value, including an empty slot,
        ' leaves it unchecked.
        If USER_CONFIG(14) = "true" Then
            AUTO_PASTE.IsChecked = True
        Else
            AUTO_PASTE.IsChecked = False
        End If
        If USER_CONFIG(15) = "true" Then
            CONFIRM_SOUND.IsChecked = True
        Else
            CONFIRM_SOUND.IsChecked = False
        End If

        SET_THEME()

        LABEL_SAVE_POSITION.Content = "(Windows Default)"
        ' The saved position is shown only when the width, top and left slots are all non-empty;
        ' POS_RESET_Click blanks all three together.
        If USER_CONFIG(9) <> "" And USER_CONFIG(10) <> "" And USER_CONFIG(11) <> "" Then
            LABEL_SAVE_POSITION.Content = "W=" & USER_CONFIG(9) & " | H=auto" & vbCrLf & "X=" & USER_CONFIG(11) & " | Y=" & USER_CONFIG(10)
        End If
        FIRST_RUN = False


        VERSION_INFO.Content = "V. " & PUBLIC_VERSION_EXE

        ' The new-version link appears only when STREAMDECK_IMPORT is False, an online version is
        ' known, and that version differs as text from PUBLIC_VERSION_EXE. Any difference counts,
        ' not only a higher version.
        VERSION_NEW.Visibility = Visibility.Hidden
        If STREAMDECK_IMPORT = False Then
            If PUBLIC_VERSION_ONLINE <> "" Then
                If PUBLIC_VERSION_EXE <> PUBLIC_VERSION_ONLINE Then
                    VERSION_NEW.Content = "NEW VERSION " & PUBLIC_VERSION_ONLINE & " ONLINE"
                    VERSION_NEW.Visibility = Visibility.Visible
                End If
            End If

        End If
    End Sub


    ''' <summary>
    ''' Both theme buttons first get the empty circle U+25CB, then the one matching slot 0 gets the
    ''' circled dot U+25C9. A slot 0 that is neither "light" nor "dark" leaves both buttons empty.
    ''' </summary>
    Sub SET_THEME()
        SET_DARK_THEME.FontSize = 35
        SET_LIGHT_THEME.FontSize = 35
        SET_DARK_THEME.Content = ChrW(&H25CB)
        SET_LIGHT_THEME.Content = ChrW(&H25CB)
        If USER_CONFIG(0) = "light" Then
            SET_LIGHT_THEME.Content = ChrW(&H25C9)
            SET_LIGHT_THEME.FontSize = 35
        End If

        If USER_CONFIG(0) = "dark" Then
            SET_DARK_THEME.Content = ChrW(&H25C9)
            SET_DARK_THEME.FontSize = 35
        End If

    End Sub

    Private Sub CONFIRM_SOUND_Checked(sender As Object, e As RoutedEventArgs) Handles CONFIRM_SOUND.Checked
        USER_CONFIG(15) = "true"

        WRITE_CONFIG()
        READ_CONFIG()
    End Sub

    Private Sub CONFIRM_SOUND_UnChecked(sender As Object, e As RoutedEventArgs) Handles CONFIRM_SOUND.Unchecked
        USER_CONFIG(15) = "false"

        WRITE_CONFIG()
        READ_CONFIG()
    End Sub

    Private Sub AUTO_PASTE_Checked(sender As Object, e As RoutedEventArgs) Handles AUTO_PASTE.Checked
        USER_CONFIG(14) = "true"

        WRITE_CONFIG()
        READ_CONFIG()
    End Sub

    Private Sub AUTO_PASTE_UnChecked(sender As Object, e As RoutedEventArgs) Handles AUTO_PASTE.Unchecked
        USER_CONFIG(14) = "false"

        WRITE_CONFIG()
        READ_CONFIG()
    End Sub

    Private Sub FONT_LIST_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles FONT_LIST.SelectionChanged
        ' Not guarded by FIRST_RUN, so the selection made by GET_ALL_FONTS also saves slot 8.
        ' Clearing the list in FONT_RESET_Click raises this with no item selected.
        If sender.SelectedItem Is Nothing Then Return
        USER_CONFIG(8) = sender.SelectedItem

        WRITE_CONFIG()
        READ_CONFIG()

        UPDATE_MAIN_GUI()
    End Sub

    Private Sub FONT_RESET_Click(sender As Object, e As RoutedEventArgs) Handles FONT_RESET.Click
        ' The list is emptied first, so it is filled anew as in GET_ALL_FONTS and C matches the
        ' ComboBox index. Slot 8 is saved here too, so the reset holds when no entry matches.
        USER_CONFIG(8) = "Segoe UI"

        FONT_LIST.Items.Clear()
        Dim C As Int64 = 0
        For Each FONT_ITEM In Fonts.SystemFontFamilies
            FONT_LIST.Items.Add(FONT_ITEM.Source)
            If FONT_ITEM.Source = USER_CONFIG(8) Then
                FONT_LIST.SelectedIndex = C
            End If
            C += 1
        Next
        WRITE_CONFIG()
        READ_CONFIG()

        UPDATE_MAIN_GUI()
    End Sub

    ''' <summary>
    ''' Items are appended to an empty list in enumeration order, so counter C equals each entry's
    ''' ComboBox index. When the stored font is not among the system fonts, nothing is selected.
    ''' </summary>
    Public Sub GET_ALL_FONTS()
        Dim C As Int64 = 0
        For Each FONT_ITEM In Fonts.SystemFontFamilies

            FONT_LIST.Items.Add(FONT_ITEM.Source)
            If FONT_ITEM.Source = USER_CONFIG(8) Then
                FONT_LIST.SelectedIndex = C
            End If
            C += 1
        Next

    End Sub

    ''' <summary>
    ''' Each list shows column 1 of the language table, and that same text is what the handlers
    ''' store in slots 12 and 13. Source lists take rows 1 to the maximum, while target lists start
    ''' at row 2, so row 1 is offered only as a source. TMP_COUNTER - 1 turns a row into an index: a
    ''' target match on row 5 has counter 4 and selects index 3. A list with no matching row keeps
    ''' no selection.
    ''' </summary>
    Sub GET_ALL_LANGUAGE_LIST()
        Dim i As Int64
        Dim TMP_COUNTER As Int64

        TMP_COUNTER = 1
        For i = 1 To PUBLIC_LANGUAGE_LIST_GOOGLE_MAX
            TRANSLATE_SOURCE_GOOGLE.Items.Add(PUBLIC_LANGUAGE_LIST_GOOGLE(i, 1))
            If PUBLIC_LANGUAGE_LIST_GOOGLE(i, 1) = USER_CONFIG(12) Then
                TRANSLATE_SOURCE_GOOGLE.SelectedIndex = TMP_COUNTER - 1
            End If
            TMP_COUNTER = TMP_COUNTER + 1

        Next


        TMP_COUNTER = 1
        For i = 2 To PUBLIC_LANGUAGE_LIST_GOOGLE_MAX
            TRANSLATE_TARGET_GOOGLE.Items.Add(PUBLIC_LANGUAGE_LIST_GOOGLE(i, 1))
            If PUBLIC_LANGUAGE_LIST_GOOGLE(i, 1) = USER_CONFIG(13) Then
                TRANSLATE_TARGET_GOOGLE.SelectedIndex = TMP_COUNTER - 1
            End If
            TMP_COUNTER = TMP_COUNTER + 1

        Next


        TMP_COUNTER = 1
        For i = 1 To PUBLIC_LANGUAGE_LIST_DEEPL_MAX
            TRANSLATE_SOURCE_DEEPL.Items.Add(PUBLIC_LANGUAGE_LIST_DEEPL(i, 1))
            If PUBLIC_LANGUAGE_LIST_DEEPL(i, 1) = USER_CONFIG(12) Then
                TRANSLATE_SOURCE_DEEPL.SelectedIndex = TMP_COUNTER - 1
            End If
            TMP_COUNTER = TMP_COUNTER + 1

        Next

        TMP_COUNTER = 1
        For i = 2 To PUBLIC_LANGUAGE_LIST_DEEPL_MAX
            TRANSLATE_TARGET_DEEPL.Items.Add(PUBLIC_LANGUAGE_LIST_DEEPL(i, 1))
            If PUBLIC_LANGUAGE_LIST_DEEPL(i, 1) = USER_CONFIG(13) Then
                TRANSLATE_TARGET_DEEPL.SelectedIndex = TMP_COUNTER - 1
            End If
            TMP_COUNTER = TMP_COUNTER + 1

        Next


    End Sub

    ''' <summary>
    ''' The loop starts at 1, so element 0 of PUBLIC_API_ENGINE is never listed and ComboBox index i
    ''' - 1 matches row i. SWITCH_DROP_DOWN_TRANSLATE then shows the controls for the stored engine.
    ''' </summary>
    Sub GET_ALL_ENGINE()
        Dim i As Int64
        For i = 1 To UBound(PUBLIC_API_ENGINE, 1)
            TRANSLATE_ENGINE.Items.Add(PUBLIC_API_ENGINE(i))

            If PUBLIC_API_ENGINE(i) = USER_CONFIG(16) Then TRANSLATE_ENGINE.SelectedIndex = i - 1
        Next
        SWITCH_DROP_DOWN_TRANSLATE()
    End Sub

    ''' <summary>
    ''' Hides every engine-specific control, then shows only the set for slot 16. Engine 1 gets the
    ''' Google lists and API_DUMMY, with the Google key box kept hidden; engine 2 gets the DeepL
    ''' lists with its key label and box. A slot matching neither engine leaves all of them hidden.
    ''' </summary>
    Sub SWITCH_DROP_DOWN_TRANSLATE()
        TRANSLATE_SOURCE_GOOGLE.Visibility = Visibility.Hidden
        TRANSLATE_SOURCE_DEEPL.Visibility = Visibility.Hidden
        TRANSLATE_TARGET_GOOGLE.Visibility = Visibility.Hidden
        TRANSLATE_TARGET_DEEPL.Visibility = Visibility.Hidden

        API_GOOGLE_LABEL.Visibility = Visibility.Hidden
        API_GOOGLE.Visibility = Visibility.Hidden
        API_DEEPL_LABEL.Visibility = Visibility.Hidden
        API_DEEPL.Visibility = Visibility.Hidden

        API_DUMMY.Visibility = Visibility.Hidden

        If USER_CONFIG(16) = PUBLIC_API_ENGINE(1) Then
            TRANSLATE_SOURCE_GOOGLE.Visibility = Visibility.Visible
            TRANSLATE_TARGET_GOOGLE.Visibility = Visibility.Visible
            API_GOOGLE_LABEL.Visibility = Visibility.Hidden
            API_GOOGLE.Visibility = Visibility.Hidden
            API_DUMMY.Visibility = Visibility.Visible
        End If

        If USER_CONFIG(16) = PUBLIC_API_ENGINE(2) Then
            TRANSLATE_SOURCE_DEEPL.Visibility = Visibility.Visible
            TRANSLATE_TARGET_DEEPL.Visibility = Visibility.Visible
            API_DEEPL_LABEL.Visibility = Visibility.Visible
            API_DEEPL.Visibility = Visibility.Visible
        End If

    End Sub

    ''' <summary>
    ''' Source lists go to index 0, and each target list goes to the entry whose text equals the
    ''' given English name; if that name is missing, the target stays unchanged. Changing an index
    ''' raises that list's SelectionChanged, and once FIRST_RUN is False the hidden engine's
    ''' handlers also write slots 12 and 13. The last step therefore sets both slots again from the
    ''' active engine's lists. Nothing is saved here; the callers write the config.
    ''' </summary>
    Sub DEFAULT_SELECT()
        Dim C As Int64 = 0

        TRANSLATE_SOURCE_DEEPL.SelectedIndex = 0
        TRANSLATE_SOURCE_GOOGLE.SelectedIndex = 0

        C = 0
        For Each TMP_ITEM In TRANSLATE_TARGET_DEEPL.Items
            If TMP_ITEM.ToString = "English (American) [EN-US]" Then TRANSLATE_TARGET_DEEPL.SelectedIndex = C
            C += 1
        Next

        C = 0
        For Each TMP_ITEM In TRANSLATE_TARGET_GOOGLE.Items
            If TMP_ITEM.ToString = "English [en]" Then TRANSLATE_TARGET_GOOGLE.SelectedIndex = C
            C += 1
        Next

        If USER_CONFIG(16) = PUBLIC_API_ENGINE(1) Then
            USER_CONFIG(12) = Me.TRANSLATE_SOURCE_GOOGLE.SelectedItem
            USER_CONFIG(13) = Me.TRANSLATE_TARGET_GOOGLE.SelectedItem
        End If
        If USER_CONFIG(16) = PUBLIC_API_ENGINE(2) Then
            USER_CONFIG(12) = Me.TRANSLATE_SOURCE_DEEPL.SelectedItem
            USER_CONFIG(13) = Me.TRANSLATE_TARGET_DEEPL.SelectedItem
        End If


    End Sub
    Private Sub TRANSLATE_SOURCE_GOOGLE_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles TRANSLATE_SOURCE_GOOGLE.SelectionChanged
        If FIRST_RUN = False Then
            USER_CONFIG(12) = sender.SelectedItem
            WRITE_CONFIG()
            READ_CONFIG()

            RESET_TRANSLATING_CACHE()
        End If
    End Sub
    Private Sub TRANSLATE_TARGET_GOOGLE_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles TRANSLATE_TARGET_GOOGLE.SelectionChanged

        If FIRST_RUN = False Then
            USER_CONFIG(13) = sender.SelectedItem
            WRITE_CONFIG()
            READ_CONFIG()

            RESET_TRANSLATING_CACHE()
        End If
    End Sub
    Private Sub TRANSLATE_SOURCE_DEEPL_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles TRANSLATE_SOURCE_DEEPL.SelectionChanged

        If FIRST_RUN = False Then
            USER_CONFIG(12) = sender.SelectedItem
            WRITE_CONFIG()
            READ_CONFIG()

            RESET_TRANSLATING_CACHE()
        End If
    End Sub
    Private Sub TRANSLATE_TARGET_DEEPL_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles TRANSLATE_TARGET_DEEPL.SelectionChanged

        If FIRST_RUN = False Then
            USER_CONFIG(13) = sender.SelectedItem
            WRITE_CONFIG()
            READ_CONFIG()

            RESET_TRANSLATING_CACHE()
        End If
    End Sub


    ''' <summary>
    ''' Slot 16 must be set before SWITCH_DROP_DOWN_TRANSLATE and DEFAULT_SELECT, because both read
    ''' it to decide which engine's controls and languages apply.
    ''' </summary>
    Private Sub TRANSLATE_ENGINE_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles TRANSLATE_ENGINE.SelectionChanged
        If FIRST_RUN = False Then
            USER_CONFIG(16) = sender.SelectedItem

            SWITCH_DROP_DOWN_TRANSLATE()
            DEFAULT_SELECT()

            WRITE_CONFIG()
            READ_CONFIG()

            RESET_TRANSLATING_CACHE()
        End If
    End Sub


    ''' <summary>
    ''' Any MouseUp that reaches the engine box after initialization resets both languages to the
    ''' defaults and saves, even when the engine stays the same.
    ''' </summary>
    Private Sub TRANSLATE_ENGINE_MouseUp(sender As Object, e As MouseButtonEventArgs) Handles TRANSLATE_ENGINE.MouseUp
        If FIRST_RUN = False Then
            DEFAULT_SELECT()

            WRITE_CONFIG()
            READ_CONFIG()
        End If
    End Sub

    ''' <summary>
    ''' Called after each engine or language change and on closing. It empties the shared clipboard
    ''' and translation strings and sets TRANSLATE_PASSING; clipboard errors are ignored as in
    ''' API_GOOGLE_TextChanged.
    ''' </summary>
    Sub RESET_TRANSLATING_CACHE()
        CLIPBOARD_TXT = ""
        CLIPBOARD_CTRLC = ""
        CLIPBOARD_CTRLC_HISTORY = ""
        TRANSLATE_TEXT = ""

        TRANSLATE_PASSING = True
        Try
            Clipboard.Clear()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shared by the new-version link and both link buttons. explorer.exe opens the page URL, or
    ''' the fallback address when the URL is empty.
    ''' </summary>
    Private Sub URL_BUTTON_Click(sender As Object, e As RoutedEventArgs) Handles VERSION_NEW.Click, URL_BUTTON.Click, GET_VALNETIX_WINDOWS.Click
        If PUBLIC_WEBPAGE_URL <> "" Then
            System.Diagnostics.Process.Start("explorer.exe", PUBLIC_WEBPAGE_URL)
        Else
            System.Diagnostics.Process.Start("explorer.exe", PUBLIC_WEBPAGE_FALLBACK)
        End If
    End Sub

    ''' <summary>
    ''' The main window's width, top and left are stored through implicit conversion to string.
    ''' Height is not stored, which the label shows as "H=auto"; X in the label is Left and Y is
    ''' Top.
    ''' </summary>
    Private Sub CMD_SAVE_POSITION_Click(sender As Object, e As RoutedEventArgs) Handles CMD_SAVE_POSITION.Click
        USER_CONFIG(9) = Application.Current.MainWindow.Width
        USER_CONFIG(10) = Application.Current.MainWindow.Top
        USER_CONFIG(11) = Application.Current.MainWindow.Left
        WRITE_CONFIG()
        READ_CONFIG()

        LABEL_SAVE_POSITION.Content = "W=" & USER_CONFIG(9) & " | H=auto" & vbCrLf & "X=" & USER_CONFIG(11) & " | Y=" & USER_CONFIG(10)
    End Sub

    ''' <summary>
    ''' Blanking all three slots makes the check in SETUP_Initialized show the Windows default label
    ''' again.
    ''' </summary>
    Private Sub POS_RESET_Click(sender As Object, e As RoutedEventArgs) Handles POS_RESET.Click
        USER_CONFIG(9) = ""
        USER_CONFIG(10) = ""
        USER_CONFIG(11) = ""
        WRITE_CONFIG()
        READ_CONFIG()

        LABEL_SAVE_POSITION.Content = "(Windows Default)"
    End Sub

    ''' <summary>
    ''' Runs on every text change, including each keystroke, so slot 17 is saved continuously.
    ''' </summary>
    Private Sub API_GOOGLE_TextChanged(sender As Object, e As TextChangedEventArgs) Handles API_GOOGLE.TextChanged
        USER_CONFIG(17) = API_GOOGLE.Text

        ' Clipboard.Clear throws while another process holds the clipboard; the key is still saved.
        Try
            Clipboard.Clear()
        Catch ex As Exception

        End Try
        WRITE_CONFIG()
        READ_CONFIG()
    End Sub

    ''' <summary>
    ''' Same as API_GOOGLE_TextChanged for the DeepL key in slot 18.
    ''' </summary>
    Private Sub API_DEEPL_TextChanged(sender As Object, e As TextChangedEventArgs) Handles API_DEEPL.TextChanged
        USER_CONFIG(18) = API_DEEPL.Text

        Try
            Clipboard.Clear()
        Catch ex As Exception

        End Try
        WRITE_CONFIG()
        READ_CONFIG()

    End Sub
    ''' <summary>
    ''' Setting Text raises the TextChanged handlers, which are not guarded by FIRST_RUN, so a
    ''' non-empty stored key is written back and the clipboard is cleared during initialization.
    ''' </summary>
    Sub GET_ALL_API_KEYS()
        API_DEEPL.Text = USER_CONFIG(18)
        API_GOOGLE.Text = USER_CONFIG(17)
    End Sub

    ''' <summary>
    ''' Clears the translation cache and saves once more as the window closes.
    ''' </summary>
    Private Sub SETUP_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        RESET_TRANSLATING_CACHE()
        WRITE_CONFIG()
        READ_CONFIG()
    End Sub

    ''' <summary>
    ''' Resetting the indexes may raise both source lists' SelectionChanged handlers, each writing
    ''' slot 12 with its own list's text. The two checks then store the active engine's first source
    ''' entry before saving.
    ''' </summary>
    Private Sub SOURCE_RESET_Click(sender As Object, e As RoutedEventArgs) Handles SOURCE_RESET.Click
        TRANSLATE_SOURCE_GOOGLE.SelectedIndex = 0
        TRANSLATE_SOURCE_DEEPL.SelectedIndex = 0
        If USER_CONFIG(16) = PUBLIC_API_ENGINE(1) Then USER_CONFIG(12) = TRANSLATE_SOURCE_GOOGLE.SelectedItem
        If USER_CONFIG(16) = PUBLIC_API_ENGINE(2) Then USER_CONFIG(12) = TRANSLATE_SOURCE_DEEPL.SelectedItem

        WRITE_CONFIG()
        READ_CONFIG()
    End Sub

    ''' <summary>
    ''' Hover dimming for the small reset and save buttons. sender is late-bound, so each wired
    ''' control needs an Opacity property.
    ''' </summary>
    Private Sub CMD_MouseMove(sender As Object, e As MouseEventArgs) Handles CMD_SAVE_POSITION.MouseMove, POS_RESET.MouseMove, FONT_RESET.MouseMove, COLOR_RESET_LIGHT.MouseMove, COLOR_RESET_DARK.MouseMove, SOURCE_RESET.MouseMove, FONT_SIZE_RESET.MouseMove
        sender.Opacity = 0.6
    End Sub

    Private Sub CMD_MouseLeave(sender As Object, e As MouseEventArgs) Handles CMD_SAVE_POSITION.MouseLeave, POS_RESET.MouseLeave, FONT_RESET.MouseLeave, COLOR_RESET_LIGHT.MouseLeave, COLOR_RESET_DARK.MouseLeave, SOURCE_RESET.MouseLeave, FONT_SIZE_RESET.MouseLeave
        sender.Opacity = 1
    End Sub

    ''' <summary>
    ''' Restores font size slot 1 to "18". The main window is flagged for refresh before the value
    ''' is written and read back.
    ''' </summary>
    Private Sub FONT_SIZE_RESET_Click(sender As Object, e As RoutedEventArgs) Handles FONT_SIZE_RESET.Click
        USER_CONFIG(1) = "18"

        UPDATE_MAIN_GUI()

        WRITE_CONFIG()
        READ_CONFIG()

    End Sub
End Class
