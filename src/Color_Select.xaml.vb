' Shows a window of colour swatch buttons and records the user's pick in the shared
' PUBLIC_SELECT_COLOR, then closes. InitializeComponent builds the window from its markup and
' assigns the named buttons to the WithEvents fields. Assigning those fields is what attaches the
' single click handler listed in its Handles clause. A swatch click writes that swatch's hex
' digits, and Escape clears the value instead. Both paths write before calling Close, so the value
' is in place by the time the window is gone. Closing the window any other way leaves
' PUBLIC_SELECT_COLOR holding whatever it held before.
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class COLOR_SELECT
    Inherits System.Windows.Window
    Implements System.Windows.Markup.IComponentConnector

    ''' <summary>
    ''' Filled by InitializeComponent from the markup element with this name. It is WithEvents like
    ''' the buttons, but no handler in this class lists any of its events.
    ''' </summary>
    Friend WithEvents GRID_SELECT As System.Windows.Controls.Grid
    ''' <summary>
    ''' Each swatch field is filled by InitializeComponent through IComponentConnector when the
    ''' markup element with the same name is connected. Because the fields are WithEvents, that
    ''' assignment is the moment the handler's Handles entry for the button's Click is hooked up.
    ''' Replacing the field's value later moves the hookup to the new button. A button created in
    ''' code rather than through the markup is never put in one of these fields, so its click is not
    ''' handled.
    ''' </summary>
    Friend WithEvents C1 As System.Windows.Controls.Button
    Friend WithEvents C2 As System.Windows.Controls.Button
    Friend WithEvents C3 As System.Windows.Controls.Button
    Friend WithEvents C4 As System.Windows.Controls.Button
    Friend WithEvents C5 As System.Windows.Controls.Button
    Friend WithEvents C6 As System.Windows.Controls.Button
    Friend WithEvents C7 As System.Windows.Controls.Button
    Friend WithEvents C8 As System.Windows.Controls.Button
    Friend WithEvents C9 As System.Windows.Controls.Button
    Friend WithEvents C10 As System.Windows.Controls.Button
    Friend WithEvents C11 As System.Windows.Controls.Button
    Friend WithEvents C12 As System.Windows.Controls.Button
    Friend WithEvents C13 As System.Windows.Controls.Button
    Friend WithEvents C14 As System.Windows.Controls.Button
    Friend WithEvents C15 As System.Windows.Controls.Button
    Friend WithEvents C16 As System.Windows.Controls.Button
    Friend WithEvents C17 As System.Windows.Controls.Button
    Friend WithEvents C18 As System.Windows.Controls.Button
    Friend WithEvents C19 As System.Windows.Controls.Button
    Friend WithEvents C20 As System.Windows.Controls.Button
    Friend WithEvents C21 As System.Windows.Controls.Button
    Friend WithEvents C22 As System.Windows.Controls.Button
    Friend WithEvents C23 As System.Windows.Controls.Button
    Friend WithEvents C24 As System.Windows.Controls.Button
    Friend WithEvents C25 As System.Windows.Controls.Button
    Friend WithEvents C26 As System.Windows.Controls.Button
    Friend WithEvents C27 As System.Windows.Controls.Button
    Friend WithEvents C28 As System.Windows.Controls.Button
    Friend WithEvents C29 As System.Windows.Controls.Button
    Friend WithEvents C30 As System.Windows.Controls.Button
    Friend WithEvents C31 As System.Windows.Controls.Button
    Friend WithEvents C32 As System.Windows.Controls.Button
    Friend WithEvents C33 As System.Windows.Controls.Button
    Friend WithEvents C34 As System.Windows.Controls.Button
    Friend WithEvents C35 As System.Windows.Controls.Button
    Friend WithEvents C36 As System.Windows.Controls.Button
    Friend WithEvents C37 As System.Windows.Controls.Button
    Friend WithEvents C38 As System.Windows.Controls.Button

    ''' <summary>
    ''' InitializeComponent must run before the window is shown. It is the call that sets
    ''' GRID_SELECT and the swatch fields, and without it none of the Click handlers are attached.
    ''' Any code added to this constructor that touches a swatch has to come after this call, or it
    ''' will find the field still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' One handler serves every swatch, and sender identifies the button that was clicked. A new
    ''' swatch needs a Name listed in this Handles clause and a Content holding its colour as
    ''' "#" and six hex digits. Without the Handles entry, clicking it does nothing.
    ''' </summary>
    Private Sub SWATCH_Click(sender As Object, e As RoutedEventArgs) Handles _
        C1.Click, C2.Click, C3.Click, C4.Click, C5.Click, C6.Click, C7.Click, C8.Click, C9.Click, C10.Click,
        C11.Click, C12.Click, C13.Click, C14.Click, C15.Click, C16.Click, C17.Click, C18.Click, C19.Click, C20.Click,
        C21.Click, C22.Click, C23.Click, C24.Click, C25.Click, C26.Click, C27.Click, C28.Click, C29.Click, C30.Click,
        C31.Click, C32.Click, C33.Click, C34.Click, C35.Click, C36.Click, C37.Click, C38.Click, C39.Click, C40.Click,
        C41.Click, C42.Click, C43.Click, C44.Click, C45.Click, C46.Click, C47.Click, C48.Click, C49.Click, C50.Click,
        C51.Click, C52.Click, C53.Click, C54.Click, C55.Click, C56.Click, C57.Click, C58.Click, C59.Click, C60.Click,
        C61.Click, C62.Click, C63.Click, C64.Click, C65.Click, C66.Click, C67.Click, C68.Click, C69.Click, C70.Click,
        C71.Click, C72.Click, C73.Click, C74.Click, C75.Click, C76.Click, C77.Click, C78.Click, C79.Click, C80.Click,
        C81.Click, C82.Click, C83.Click, C84.Click, C85.Click, C86.Click, C87.Click, C88.Click, C89.Click, C90.Click,
        C91.Click, C92.Click, C93.Click, C94.Click, C95.Click, C96.Click, C97.Click, C98.Click, C99.Click, C100.Click,
        C101.Click, C102.Click, C103.Click, C104.Click, C105.Click, C106.Click, C107.Click, C108.Click, C109.Click, C110.Click,
        C111.Click, C112.Click, C113.Click, C114.Click, C115.Click, C116.Click, C117.Click, C118.Click, C119.Click, C120.Click,
        C121.Click, C122.Click, C123.Click, C124.Click, C125.Click, C126.Click, C127.Click, C128.Click, C129.Click, C130.Click,
        C131.Click, C132.Click, C133.Click, C134.Click, C135.Click, C136.Click, C137.Click, C138.Click, C139.Click, C140.Click,
        C141.Click, C142.Click, C143.Click, C144.Click, C145.Click, C146.Click, C147.Click, C148.Click, C149.Click, C150.Click,
        C151.Click, C152.Click, C153.Click, C154.Click, C155.Click, C156.Click, C157.Click, C158.Click, C159.Click, C160.Click,
        C161.Click, C162.Click, C163.Click, C164.Click, C165.Click, C166.Click, C167.Click, C168.Click, C169.Click, C170.Click,
        C171.Click, C172.Click, C173.Click, C174.Click, C175.Click, C176.Click, C177.Click, C178.Click, C179.Click, C180.Click,
        C181.Click, C182.Click, C183.Click, C184.Click, C185.Click, C186.Click, C187.Click, C188.Click, C189.Click, C190.Click,
        C191.Click, C192.Click, C193.Click, C194.Click, C195.Click, C196.Click, C197.Click, C198.Click, C199.Click, C200.Click,
        C201.Click, C202.Click, C203.Click, C204.Click, C205.Click, C206.Click, C207.Click, C208.Click, C209.Click, C210.Click,
        C211.Click, C212.Click, C213.Click, C214.Click, C215.Click, C216.Click, C217.Click, C218.Click, C219.Click, C220.Click,
        C221.Click, C222.Click, C223.Click, C224.Click, C225.Click, C226.Click, C227.Click, C228.Click, C229.Click, C230.Click,
        C231.Click, C232.Click, C233.Click, C234.Click, C235.Click, C236.Click, C237.Click, C238.Click, C239.Click, C240.Click,
        C241.Click, C242.Click, C243.Click, C244.Click, C245.Click, C246.Click, C247.Click, C248.Click, C249.Click, C250.Click,
        C251.Click, C252.Click, C253.Click, C254.Click, C255.Click, C256.Click, C257.Click, C258.Click, C259.Click, C260.Click,
        C261.Click, C262.Click, C263.Click, C264.Click, C265.Click, C266.Click, C267.Click, C268.Click, C269.Click, C270.Click,
        C271.Click, C272.Click, C273.Click, C274.Click, C275.Click, C276.Click, C277.Click, C278.Click, C279.Click, C280.Click,
        C281.Click, C282.Click, C283.Click, C284.Click, C285.Click, C286.Click, C287.Click, C288.Click, C289.Click, C290.Click,
        C291.Click, C292.Click, C293.Click, C294.Click, C295.Click, C296.Click, C297.Click, C298.Click, C299.Click, C300.Click,
        C301.Click, C302.Click, C303.Click, C304.Click, C305.Click, C306.Click, C307.Click, C308.Click, C309.Click, C310.Click,
        C311.Click, C312.Click, C313.Click, C314.Click, C315.Click, C316.Click, C317.Click, C318.Click, C319.Click, C320.Click,
        C321.Click, C322.Click, C323.Click, C324.Click, C325.Click, C326.Click, C327.Click, C328.Click, C329.Click, C330.Click,
        C331.Click, C332.Click, C333.Click, C334.Click, C335.Click, C336.Click, C337.Click, C338.Click, C339.Click, C340.Click,
        C341.Click, C342.Click, C343.Click, C344.Click, C345.Click, C346.Click, C347.Click, C348.Click, C349.Click, C350.Click,
        C351.Click, C352.Click, C353.Click, C354.Click, C355.Click, C356.Click, C357.Click, C358.Click, C359.Click, C360.Click,
        C361.Click, C362.Click, C363.Click, C364.Click, C365.Click, C366.Click, C367.Click, C368.Click, C369.Click, C370.Click,
        C371.Click, C372.Click, C373.Click, C374.Click, C375.Click, C376.Click, C377.Click, C378.Click, C379.Click, C380.Click,
        C381.Click, C382.Click, C383.Click, C384.Click, C385.Click, C386.Click, C387.Click, C388.Click, C389.Click, C390.Click,
        C391.Click, C392.Click, C393.Click, C394.Click, C395.Click, C396.Click, C397.Click, C398.Click, C399.Click, C400.Click,
        C401.Click, C402.Click, C403.Click, C404.Click, C405.Click, C406.Click, C407.Click, C408.Click, C409.Click, C410.Click,
        C411.Click, C412.Click, C413.Click, C414.Click, C415.Click, C416.Click, C417.Click, C418.Click, C419.Click, C420.Click,
        C421.Click, C422.Click, C423.Click, C424.Click, C425.Click, C426.Click, C427.Click, C428.Click, C429.Click, C430.Click,
        C431.Click, C432.Click, C433.Click, C434.Click, C435.Click, C436.Click, C437.Click, C438.Click, C439.Click, C440.Click,
        C441.Click, C442.Click, C443.Click, C444.Click, C445.Click, C446.Click, C447.Click, C448.Click, C449.Click, C450.Click,
        C451.Click, C452.Click, C453.Click, C454.Click, C455.Click, C456.Click, C457.Click, C458.Click, C459.Click, C460.Click,
        C461.Click, C462.Click, C463.Click, C464.Click, C465.Click, C466.Click, C467.Click, C468.Click, C469.Click, C470.Click,
        C471.Click, C472.Click, C473.Click, C474.Click, C475.Click, C476.Click, C477.Click, C478.Click, C479.Click, C480.Click,
        C481.Click, C482.Click, C483.Click, C484.Click, C485.Click, C486.Click, C487.Click, C488.Click
        ' The value is read late-bound from sender, which is typed Object, so the property is
        ' resolved at run time. The swatch's Content is its colour, stored without the "#" as the
        ' six hex digits that the openers expect, with no lookup or check.
        PUBLIC_SELECT_COLOR = Replace(sender.Content, "#", "")
        ' The value is written first and the window closed second, so the selection is already
        ' stored when closing starts. A single click therefore both chooses and dismisses. There
        ' is no confirm step, and clicking a second swatch is not possible because the window is
        ' already closing.
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyUp is a bubbling routed event, so handling it on the window catches Escape even while a
    ''' swatch button has keyboard focus. It fires when the key is released rather than when it is
    ''' pressed. Every other key passes through without changing the selection or closing the
    ''' window.
    ''' </summary>
    Private Sub COLOR_SELECT_KeyUp(sender As Object, e As Input.KeyEventArgs) Handles Me.KeyUp
        ' Only Escape is acted on here. Enter, Space and the arrow keys reach the focused button,
        ' which may raise its own Click. That route ends in the swatch handler, not in this one.
        If e.Key = Input.Key.Escape Then
            ' The shared selection is cleared rather than left alone. This way a colour stored by
            ' an earlier use of the picker is not mistaken for a choice made in this one. For
            ' example, after picking "#FF8000" last time, pressing Escape now leaves no colour
            ' behind instead of "FF8000".
            PUBLIC_SELECT_COLOR = ""
            ' Closing after the clear, in that order, mirrors the swatch handler. Whichever way
            ' the window is dismissed through this class's handlers, PUBLIC_SELECT_COLOR has been
            ' written before Close runs.
            Me.Close()
        End If
    End Sub

End Class
