Imports System.Windows.Controls.Primitives
Imports System.Windows.Interop


Partial Public Class COLOR_SELECT
    Inherits System.Windows.Window

End Class
