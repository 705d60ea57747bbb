' Declares thirty-nine Button fields, C195 through C233 with no gaps, on the partial WPF Window
' class COLOR_SELECT; the file itself holds no methods or logic.
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class COLOR_SELECT
    Inherits Window

    ''' <summary>
    ''' Because the field is WithEvents, a method can name it in a Handles clause, and assigning a
    ''' different Button moves those handlers to the new one. Friend makes it visible across the
    ''' assembly, and it stays Nothing until something assigns it.
    ''' </summary>
    Friend WithEvents C195 As Button
    Friend WithEvents C196 As Button
    Friend WithEvents C197 As Button
    Friend WithEvents C198 As Button
    Friend WithEvents C199 As Button
    Friend WithEvents C200 As Button
    Friend WithEvents C201 As Button
    Friend WithEvents C202 As Button
    Friend WithEvents C203 As Button
    Friend WithEvents C204 As Button
    Friend WithEvents C205 As Button
    Friend WithEvents C206 As Button
    Friend WithEvents C207 As Button
    Friend WithEvents C208 As Button
    Friend WithEvents C209 As Button
    Friend WithEvents C210 As Button
    Friend WithEvents C211 As Button
    Friend WithEvents C212 As Button
    Friend WithEvents C213 As Button
    Friend WithEvents C214 As Button
    Friend WithEvents C215 As Button
    Friend WithEvents C216 As Button
    Friend WithEvents C217 As Button
    Friend WithEvents C218 As Button
    Friend WithEvents C219 As Button
    Friend WithEvents C220 As Button
    Friend WithEvents C221 As Button
    Friend WithEvents C222 As Button
    Friend WithEvents C223 As Button
    Friend WithEvents C224 As Button
    Friend WithEvents C225 As Button
    Friend WithEvents C226 As Button
    Friend WithEvents C227 As Button
    Friend WithEvents C228 As Button
    Friend WithEvents C229 As Button
    Friend WithEvents C230 As Button
    Friend WithEvents C231 As Button
    Friend WithEvents C232 As Button
    ''' <summary>
    ''' A new button needs its own WithEvents field like these before a Handles clause can refer to
    ''' it.
    ''' </summary>
    Friend WithEvents C233 As Button
End Class
