Imports System.Windows.Controls.Primitives
Imports System.Windows.Interop


Partial Public Class COLOR_SELECT
    Inherits System.Windows.Window

    ''' <summary>
    ''' LoadComponent calls this once for each named element of Color_Select.xaml. The element is
    ''' set through the WithEvents property of the same name, not its hidden field, so the Handles
    ''' clauses attach to it.
    ''' </summary>
    Sub Connect(connectionId As Integer, target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        Dim FIELD = GetType(COLOR_SELECT).GetProperty(target.Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        FIELD.SetValue(Me, target)
    End Sub
End Class
