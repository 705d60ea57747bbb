' Declares thirty-nine consecutively numbered Button fields as one part of the partial
' COLOR_SELECT window, so the class's other parts can reach these buttons and handle their events.
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class COLOR_SELECT
    Inherits Window


    ''' <summary>
    ''' Because each field is WithEvents, a method elsewhere in the class can bind to its events
    ''' through a Handles clause, and assigning a new Button moves that binding onto it.
    ''' </summary>
    Friend WithEvents C78 As Button
    Friend WithEvents C79 As Button
    Friend WithEvents C80 As Button
    Friend WithEvents C81 As Button
    Friend WithEvents C82 As Button
    Friend WithEvents C83 As Button
    Friend WithEvents C84 As Button
    Friend WithEvents C85 As Button
    Friend WithEvents C86 As Button
    Friend WithEvents C87 As Button
    Friend WithEvents C88 As Button
    Friend WithEvents C89 As Button
    Friend WithEvents C90 As Button
    Friend WithEvents C91 As Button
    Friend WithEvents C92 As Button
    Friend WithEvents C93 As Button
    Friend WithEvents C94 As Button
    Friend WithEvents C95 As Button
    Friend WithEvents C96 As Button
    Friend WithEvents C97 As Button
    Friend WithEvents C98 As Button
    Friend WithEvents C99 As Button
    Friend WithEvents C100 As Button
    Friend WithEvents C101 As Button
    Friend WithEvents C102 As Button
    Friend WithEvents C103 As Button
    Friend WithEvents C104 As Button
    Friend WithEvents C105 As Button
    Friend WithEvents C106 As Button
    Friend WithEvents C107 As Button
    Friend WithEvents C108 As Button
    Friend WithEvents C109 As Button
    Friend WithEvents C110 As Button
    Friend WithEvents C111 As Button
    Friend WithEvents C112 As Button
    Friend WithEvents C113 As Button
    Friend WithEvents C114 As Button
    Friend WithEvents C115 As Button
    ''' <summary>
    ''' Nothing here initializes these fields, so each stays Nothing until other code assigns it.
    ''' </summary>
    Friend WithEvents C116 As Button
End Class
