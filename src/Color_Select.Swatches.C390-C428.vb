' Declares buttons C390 through C428 as Friend WithEvents fields of the COLOR_SELECT window, so
' any code in the assembly can reach them and methods can bind to their events with Handles
' clauses.
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class COLOR_SELECT
    Inherits Window

    ''' <summary>
    ''' Because each field is WithEvents, assigning a new Button to it moves Handles-bound handlers
    ''' from the old instance to the new one, and while a field is Nothing, no handler is attached.
    ''' </summary>
    Friend WithEvents C390 As Button
    Friend WithEvents C391 As Button
    Friend WithEvents C392 As Button
    Friend WithEvents C393 As Button
    Friend WithEvents C394 As Button
    Friend WithEvents C395 As Button
    Friend WithEvents C396 As Button
    Friend WithEvents C397 As Button
    Friend WithEvents C398 As Button
    Friend WithEvents C399 As Button

    ''' <summary>
    ''' Fields are grouped in tens by the final digit, and the blank lines carry no meaning at run
    ''' time.
    ''' </summary>
    Friend WithEvents C400 As Button
    Friend WithEvents C401 As Button
    Friend WithEvents C402 As Button
    Friend WithEvents C403 As Button
    Friend WithEvents C404 As Button
    Friend WithEvents C405 As Button
    Friend WithEvents C406 As Button
    Friend WithEvents C407 As Button
    Friend WithEvents C408 As Button
    Friend WithEvents C409 As Button

    Friend WithEvents C410 As Button
    Friend WithEvents C411 As Button
    Friend WithEvents C412 As Button
    Friend WithEvents C413 As Button
    Friend WithEvents C414 As Button
    Friend WithEvents C415 As Button
    Friend WithEvents C416 As Button
    Friend WithEvents C417 As Button
    Friend WithEvents C418 As Button
    Friend WithEvents C419 As Button

    ''' <summary>
    ''' With C428 this last group has nine fields, one short of the full tens above.
    ''' </summary>
    Friend WithEvents C420 As Button
    Friend WithEvents C421 As Button
    Friend WithEvents C422 As Button
    Friend WithEvents C423 As Button
    Friend WithEvents C424 As Button
    Friend WithEvents C425 As Button
    Friend WithEvents C426 As Button
    Friend WithEvents C427 As Button
    ''' <summary>
    ''' The run ends at C428, so this file declares 39 buttons in all.
    ''' </summary>
    Friend WithEvents C428 As Button

End Class
