Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Threading

''' <summary>
''' Main window. Shows the translation of the text last copied, and opens the settings. Slots
''' used here: 0 theme, 1 font size, 3 to 6 colours, 8 font, 9 width, 10 top, 11 left, 14 auto
''' paste, 15 sound.
''' </summary>
Public Class MainWindow
    Private WithEvents CLIPBOARD_TIMER As New DispatcherTimer With {.Interval = TimeSpan.FromMilliseconds(500)}

    ' Presses and releases a key in the program in front, used for Ctrl+V.
    Private Declare Sub keybd_event Lib "user32" (bVk As Byte, bScan As Byte, dwFlags As Integer, dwExtraInfo As IntPtr)

    Private Sub MainWindow_Initialized(sender As Object, e As EventArgs) Handles MyBase.Initialized
        ' The defaults come first, then the saved settings replace them.
        INIT_STAGE()
        READ_CONFIG()
        PUBLIC_VERSION_EXE = Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        ' Not awaited: the window shows while the version is fetched.
        Dim VERSION_CHECK As Task = GET_VERSION_ONLINE()

        SET_MAIN_GUI()
        If USER_CONFIG(9) <> "" And USER_CONFIG(10) <> "" And USER_CONFIG(11) <> "" Then
            Me.Width = CDbl(USER_CONFIG(9))
            Me.Top = CDbl(USER_CONFIG(10))
            Me.Left = CDbl(USER_CONFIG(11))
        End If

        CLIPBOARD_TIMER.Start()
    End Sub

    ''' <summary>
    ''' Applies theme colours, font and font size. Colours are six hex digits, as in SETUP.
    ''' </summary>
    Sub SET_MAIN_GUI()
        If USER_CONFIG(0) = "dark" Then SET_COLORS(USER_CONFIG(3), USER_CONFIG(4))
        If USER_CONFIG(0) = "light" Then SET_COLORS(USER_CONFIG(5), USER_CONFIG(6))
        TRANSLATE_BOX.FontFamily = New FontFamily(USER_CONFIG(8))
        TRANSLATE_BOX.FontSize = CDbl(USER_CONFIG(1))
    End Sub

    Sub SET_COLORS(BACK_COLOR As String, TEXT_COLOR As String)
        Dim RGB = BitConverter.GetBytes(CLng("&HFF" & BACK_COLOR))
        Me.Background = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))
        RGB = BitConverter.GetBytes(CLng("&HFF" & TEXT_COLOR))
        TRANSLATE_BOX.Foreground = New SolidColorBrush(Color.FromArgb(RGB(3), RGB(2), RGB(1), RGB(0)))
        CMD_SETUP.Foreground = TRANSLATE_BOX.Foreground
    End Sub

    ''' <summary>
    ''' SETUP raises PUBLIC_REFRESH_MAINWINDOW and activates this window after each change.
    ''' </summary>
    Private Sub MainWindow_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If PUBLIC_REFRESH_MAINWINDOW = True Then
            PUBLIC_REFRESH_MAINWINDOW = False
            SET_MAIN_GUI()
        End If
    End Sub

    Private Sub CMD_SETUP_Click(sender As Object, e As RoutedEventArgs) Handles CMD_SETUP.Click
        Dim SETUP_WINDOW As New SETUP
        SETUP_WINDOW.Show()
    End Sub

    ''' <summary>
    ''' Translates copied text that is new, one text at a time. RESET_TRANSLATING_CACHE in SETUP
    ''' clears the history, so the same text is translated anew after a settings change.
    ''' </summary>
    Private Async Sub CLIPBOARD_TIMER_Tick(sender As Object, e As EventArgs) Handles CLIPBOARD_TIMER.Tick
        ' Clipboard access throws while another process holds the clipboard; the next tick retries.
        Try
            CLIPBOARD_TXT = Clipboard.GetText()
        Catch EX As Exception
            Return
        End Try
        If CLIPBOARD_TXT = "" Or CLIPBOARD_TXT = CLIPBOARD_CTRLC_HISTORY Or ENGINE_RUNNING = True Then Return

        CLIPBOARD_CTRLC = CLIPBOARD_TXT
        CLIPBOARD_CTRLC_HISTORY = CLIPBOARD_TXT
        ENGINE_RUNNING = True
        TRANSLATE_TEXT = Await TRANSLATE_WITH_ENGINE(CLIPBOARD_CTRLC)
        ENGINE_RUNNING = False
        TRANSLATE_BOX.Text = TRANSLATE_TEXT

        If USER_CONFIG(15) = "true" Then
            Dim PLAYER As New System.Media.SoundPlayer(My.Resources.interface_confirm)
            PLAYER.Play()
        End If
        If USER_CONFIG(14) = "true" Then
            ' The translation becomes the history, so it is not translated in turn.
            CLIPBOARD_CTRLC_HISTORY = TRANSLATE_TEXT
            ' While another process holds the clipboard this throws, and nothing is pasted.
            Try
                Clipboard.SetText(TRANSLATE_TEXT)
            Catch EX As Exception
                Return
            End Try
            keybd_event(&H11, 0, 0, IntPtr.Zero)
            keybd_event(&H56, 0, 0, IntPtr.Zero)
            keybd_event(&H56, 0, 2, IntPtr.Zero)
            keybd_event(&H11, 0, 2, IntPtr.Zero)
        End If
    End Sub
End Class
