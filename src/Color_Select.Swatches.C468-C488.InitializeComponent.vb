' Declares the window's Button fields and loads its XAML markup through InitializeComponent, which
' runs the load once per instance. The _contentLoaded flag is set before Application.LoadComponent
' is called, so any later call returns at once.
Partial Public Class COLOR_SELECT
    Inherits System.Windows.Window
    Implements System.Windows.Markup.IComponentConnector

    ''' <summary>
    ''' The twenty-one Button fields C468 through C488 are declared WithEvents, so a Handles clause
    ''' on any of them attaches its handler whenever the field is assigned.
    ''' </summary>
    Friend WithEvents C468 As System.Windows.Controls.Button
    Friend WithEvents C469 As System.Windows.Controls.Button
    Friend WithEvents C470 As System.Windows.Controls.Button
    Friend WithEvents C471 As System.Windows.Controls.Button
    Friend WithEvents C472 As System.Windows.Controls.Button
    Friend WithEvents C473 As System.Windows.Controls.Button
    Friend WithEvents C474 As System.Windows.Controls.Button
    Friend WithEvents C475 As System.Windows.Controls.Button
    Friend WithEvents C476 As System.Windows.Controls.Button
    Friend WithEvents C477 As System.Windows.Controls.Button
    Friend WithEvents C478 As System.Windows.Controls.Button
    Friend WithEvents C479 As System.Windows.Controls.Button
    Friend WithEvents C480 As System.Windows.Controls.Button
    Friend WithEvents C481 As System.Windows.Controls.Button
    Friend WithEvents C482 As System.Windows.Controls.Button
    Friend WithEvents C483 As System.Windows.Controls.Button
    Friend WithEvents C484 As System.Windows.Controls.Button
    Friend WithEvents C485 As System.Windows.Controls.Button
    Friend WithEvents C486 As System.Windows.Controls.Button
    Friend WithEvents C487 As System.Windows.Controls.Button
    Friend WithEvents C488 As System.Windows.Controls.Button

    ''' <summary>
    ''' Stays False until the first InitializeComponent call.
    ''' </summary>
    Private _contentLoaded As Boolean

    <System.Diagnostics.DebuggerNonUserCode(),
     System.CodeDom.Compiler.GeneratedCode("PresentationBuildTasks", "7.0.10.0")>
    Public Sub InitializeComponent() Implements System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = True
        Dim resourceLocater As System.Uri = New System.Uri("/valnetix-live-translate;component/color_select.xaml", System.UriKind.Relative)
        System.Windows.Application.LoadComponent(Me, resourceLocater)
    End Sub
End Class
