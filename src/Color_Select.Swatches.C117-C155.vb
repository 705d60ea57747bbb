' Declares thirty-nine Button fields, C117 through C155, as one part of the partial COLOR_SELECT
' window class. Being WithEvents, each field lets any method with a matching Handles clause in the
' class receive that button's events. Friend access lets code elsewhere in the same assembly reach
' them.
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class COLOR_SELECT
    Inherits Window

    ''' <summary>
    ''' With WithEvents, assigning another Button to a field moves its Handles-bound handlers to the
    ''' new instance, and while a field is Nothing its handlers receive nothing.
    ''' </summary>
    Friend WithEvents C117 As Button
    Friend WithEvents C118 As Button
    Friend WithEvents C119 As Button
    Friend WithEvents C120 As Button
    Friend WithEvents C121 As Button
    Friend WithEvents C122 As Button
    Friend WithEvents C123 As Button
    Friend WithEvents C124 As Button
    Friend WithEvents C125 As Button
    Friend WithEvents C126 As Button
    Friend WithEvents C127 As Button
    Friend WithEvents C128 As Button
    Friend WithEvents C129 As Button
    Friend WithEvents C130 As Button
    Friend WithEvents C131 As Button
    Friend WithEvents C132 As Button
    Friend WithEvents C133 As Button
    Friend WithEvents C134 As Button
    Friend WithEvents C135 As Button
    Friend WithEvents C136 As Button
    Friend WithEvents C137 As Button
    Friend WithEvents C138 As Button
    Friend WithEvents C139 As Button
    Friend WithEvents C140 As Button
    Friend WithEvents C141 As Button
    Friend WithEvents C142 As Button
    Friend WithEvents C143 As Button
    Friend WithEvents C144 As Button
    Friend WithEvents C145 As Button
    Friend WithEvents C146 As Button
    Friend WithEvents C147 As Button
    Friend WithEvents C148 As Button
    Friend WithEvents C149 As Button
    Friend WithEvents C150 As Button
    Friend WithEvents C151 As Button
    Friend WithEvents C152 As Button
    Friend WithEvents C153 As Button
    Friend WithEvents C154 As Button
    ''' <summary>
    ''' Last field of the unbroken numeric run that began at C117.
    ''' </summary>
    Friend WithEvents C155 As Button
End Class
