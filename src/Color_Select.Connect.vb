Partial Public Class COLOR_SELECT
    Inherits System.Windows.Window

    ''' <summary>
    ''' LoadComponent calls this once for each named element of Color_Select.xaml. The element is
    ''' set through the WithEvents property of the same name, not its hidden field, so the Handles
    ''' clauses attach to it.
    ''' </summary>
    Sub Connect(connectionId As Integer, target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        GetType(COLOR_SELECT).GetProperty(target.Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(Me, target)
    End Sub
End Class
