' Declares one part of the COLOR_SELECT window class: thirty-nine button fields, C351 through
' C389, and no logic. Because each field is declared WithEvents, a method in another part of this
' partial class can handle its events with a Handles clause. The compiler then moves those
' handlers to whichever Button is assigned to the field. Option Strict and Option Explicit apply
' only to the code in this file.
Option Strict On
Option Explicit On

Partial Public Class COLOR_SELECT
    Inherits System.Windows.Window
    
    
    ''' <summary>
    ''' Each field starts as Nothing, so reading its members before a Button is assigned throws a
    ''' NullReferenceException. Assigning a new Button detaches Handles-clause handlers from the old
    ''' instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents C351 As System.Windows.Controls.Button
    
    Friend WithEvents C352 As System.Windows.Controls.Button
    
    Friend WithEvents C353 As System.Windows.Controls.Button
    
    Friend WithEvents C354 As System.Windows.Controls.Button
    
    Friend WithEvents C355 As System.Windows.Controls.Button
    
    Friend WithEvents C356 As System.Windows.Controls.Button
    
    Friend WithEvents C357 As System.Windows.Controls.Button
    
    Friend WithEvents C358 As System.Windows.Controls.Button
    
    Friend WithEvents C359 As System.Windows.Controls.Button
    
    Friend WithEvents C360 As System.Windows.Controls.Button
    
    Friend WithEvents C361 As System.Windows.Controls.Button
    
    Friend WithEvents C362 As System.Windows.Controls.Button
    
    Friend WithEvents C363 As System.Windows.Controls.Button
    
    Friend WithEvents C364 As System.Windows.Controls.Button
    
    Friend WithEvents C365 As System.Windows.Controls.Button
    
    Friend WithEvents C366 As System.Windows.Controls.Button
    
    Friend WithEvents C367 As System.Windows.Controls.Button
    
    Friend WithEvents C368 As System.Windows.Controls.Button
    
    Friend WithEvents C369 As System.Windows.Controls.Button
    
    Friend WithEvents C370 As System.Windows.Controls.Button
    
    Friend WithEvents C371 As System.Windows.Controls.Button
    
    Friend WithEvents C372 As System.Windows.Controls.Button
    
    Friend WithEvents C373 As System.Windows.Controls.Button
    
    Friend WithEvents C374 As System.Windows.Controls.Button
    
    Friend WithEvents C375 As System.Windows.Controls.Button
    
    Friend WithEvents C376 As System.Windows.Controls.Button
    
    Friend WithEvents C377 As System.Windows.Controls.Button
    
    Friend WithEvents C378 As System.Windows.Controls.Button
    
    Friend WithEvents C379 As System.Windows.Controls.Button
    
    Friend WithEvents C380 As System.Windows.Controls.Button
    
    Friend WithEvents C381 As System.Windows.Controls.Button
    
    Friend WithEvents C382 As System.Windows.Controls.Button
    
    Friend WithEvents C383 As System.Windows.Controls.Button
    
    Friend WithEvents C384 As System.Windows.Controls.Button
    
    Friend WithEvents C385 As System.Windows.Controls.Button
    
    Friend WithEvents C386 As System.Windows.Controls.Button
    
    Friend WithEvents C387 As System.Windows.Controls.Button
    
    Friend WithEvents C388 As System.Windows.Controls.Button
    
    ''' <summary>
    ''' Friend access lets any code in the same assembly read or replace these buttons, not only
    ''' this window's own code.
    ''' </summary>
    Friend WithEvents C389 As System.Windows.Controls.Button
    
End Class
