' Declares thirty-nine Button fields, C429 through C467, on the COLOR_SELECT window. Each is
' Friend WithEvents, so any code in the same assembly can reach it, and any method with a Handles
' clause for one of its events is attached to whatever Button the field currently holds.
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class COLOR_SELECT
    Inherits Window


    ''' <summary>
    ''' Until a Button is assigned, this field is Nothing. Reassigning it detaches Handles-bound
    ''' handlers from the old Button and attaches them to the new one.
    ''' </summary>
    Friend WithEvents C429 As Button
    Friend WithEvents C430 As Button
    Friend WithEvents C431 As Button
    Friend WithEvents C432 As Button
    Friend WithEvents C433 As Button
    Friend WithEvents C434 As Button
    Friend WithEvents C435 As Button
    Friend WithEvents C436 As Button
    Friend WithEvents C437 As Button
    Friend WithEvents C438 As Button
    Friend WithEvents C439 As Button
    Friend WithEvents C440 As Button
    Friend WithEvents C441 As Button
    Friend WithEvents C442 As Button
    Friend WithEvents C443 As Button
    Friend WithEvents C444 As Button
    Friend WithEvents C445 As Button
    Friend WithEvents C446 As Button
    Friend WithEvents C447 As Button
    Friend WithEvents C448 As Button
    Friend WithEvents C449 As Button
    Friend WithEvents C450 As Button
    Friend WithEvents C451 As Button
    Friend WithEvents C452 As Button
    Friend WithEvents C453 As Button
    Friend WithEvents C454 As Button
    Friend WithEvents C455 As Button
    Friend WithEvents C456 As Button
    Friend WithEvents C457 As Button
    Friend WithEvents C458 As Button
    Friend WithEvents C459 As Button
    Friend WithEvents C460 As Button
    Friend WithEvents C461 As Button
    Friend WithEvents C462 As Button
    Friend WithEvents C463 As Button
    Friend WithEvents C464 As Button
    Friend WithEvents C465 As Button
    Friend WithEvents C466 As Button
    ''' <summary>
    ''' This is the last field of the sequence. An added field needs the same Friend WithEvents form
    ''' to take part in Handles wiring.
    ''' </summary>
    Friend WithEvents C467 As Button
End Class
